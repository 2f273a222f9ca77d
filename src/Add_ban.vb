' Merges one open bill into another from a dialog whose combo box lists the rooms from the phong
' table. On OK, check_ban finds the newest open bill (trangthai=1) at the chosen position and, in
' one transaction, moves the detail rows of the source bill in lbl_ms_bill onto it and deletes the
' source bill. It then passes the target's bill id, name and position to QL_ban_hang and starts
' that form's timers. The module-level connection, command, adapter and table are shared by both
' queries and are disposed after each use.
Imports System.Data.SqlClient
Public Class Add_ban
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    Private Sub Add_ban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be read before Load_phong, because Load_phong builds its
        ' connection from sqlconec.
        sqlconec = Form1.tx_sql.Text

        Call Load_phong()
        cb_ban_to.SelectedIndex = 0
    End Sub

    Private Sub bt_dongy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dongy.Click
        If MsgBox("Bạn có chắc chắn muốn gộp phòng?", MsgBoxStyle.OkCancel, "Chú ý!") = MsgBoxResult.Ok Then
            ' Only the displayed names are compared, which stops a bill from being merged into
            ' itself.
            If lbl_ban_from.Text = cb_ban_to.Text Then
                MessageBox.Show("Vui lòng chọn phòng khác.")
                Exit Sub
            End If
            Dim merged As Boolean
            Try
                merged = check_ban()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
            If merged Then
                ' Both names are captured before the form closes and are then used for the
                ' confirmation message.
                Dim frtr As String = lbl_ban_from.Text
                Dim titp As String = cb_ban_to.Text
                Me.Close()
                MessageBox.Show("Đã gộp " & frtr & " vào " & titp)
            Else
                MessageBox.Show("Phòng này trống. Vui lòng chọn phòng khác.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False when the target position has no open bill, and True otherwise. Any database
    ''' error is rolled back and rethrown, and the click handler shows it.
    ''' </summary>
    Function check_ban() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Dim iIndex As Integer
        Dim tr As SqlTransaction = Nothing
        Try
            sqlStr = "Select top 1 * from bill1 where vt_ban = @vt_ban and ms_company=@ms_company "
            sqlStr = sqlStr & "and ms_chuoi=@ms_chuoi and trangthai=1 order by ms desc"
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            ' The position number is the combo index plus one, so choosing the third item (index
            ' 2) queries vt_ban "3". This only works if the combo order from Load_phong (ordered
            ' by ms) matches the position numbering.
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)

            ' A row here is the newest open bill at the target, because the query sorts by ms
            ' descending and takes the top row.
            If dt.Rows.Count > 0 Then
                sqlStr = "Update bill_detail1 set ms_ban=@ms_ban_to"
                sqlStr = sqlStr & " where ms_ban=@ms_ban_from"
                ' The update and the delete share one transaction, so the detail move and the bill
                ' removal are committed together or not at all.
                tr = sqlCnn.BeginTransaction()
                sqlCmd.Transaction = tr
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                ' Detail rows are re-pointed from the source bill id to the target bill's ms.
                sqlCmd.Parameters.AddWithValue("@ms_ban_to", dt.Rows(0).Item("ms").ToString())
                sqlCmd.Parameters.AddWithValue("@ms_ban_from", lbl_ms_bill.Text)
                iIndex = sqlCmd.ExecuteNonQuery()
                If iIndex > 0 Then
                    sqlStr = "Delete from bill1 where ms=@ms"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_bill.Text)
                    iIndex = sqlCmd.ExecuteNonQuery()
                    tr.Commit()
                    ' Clearing tr after the commit keeps the Catch block from rolling back a
                    ' transaction that has already been committed.
                    tr = Nothing
                    QL_ban_hang.lbl_vi_tri_ban_tam.Text = tx_vitri_from.Text
                    QL_ban_hang.ti_tat_sang.Start()
                    QL_ban_hang.lbl_ms_ban_chon.Text = dt.Rows(0).Item("ms").ToString()
                    QL_ban_hang.lbl_banchon.Text = cb_ban_to.Text
                    QL_ban_hang.lbl_banchon2.Text = cb_ban_to.Text
                    QL_ban_hang.lbl_vi_tri_ban.Text = CStr(cb_ban_to.SelectedIndex + 1)
                    QL_ban_hang.ti_load_bill_ban.Start()
                    Return True
                Else
                    Return True
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            ' A rollback happens only when a transaction was started and not yet committed.
            If tr IsNot Nothing Then tr.Rollback()
            Throw
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Binds the combo to the names of the company's and chain's rooms, ordered by ms. That order
    ''' gives each item its position number in check_ban.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select namep,kindp,kindtt from phong where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi order by ms"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)

            If dt.Rows.Count > 0 Then
                cb_ban_to.DataSource = dt
                cb_ban_to.DisplayMember = ("namep")
            End If
        Catch ex As Exception
            ' Errors are swallowed, which leaves the combo unbound.
            Exit Try
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
