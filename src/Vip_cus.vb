''' <summary>The VIP levels of table vip (code and discount %) that Creat_khach, Datphong and Creat_bill read.</summary>
Public Class Vip_cus
    ''' <summary>
    ''' The connection string, taken from Form1 when the form loads; Load_vip and save_vip both open
    ''' a new connection from it.
    ''' </summary>
    Dim sqlconec As String

    Private Sub Vip_cus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        Load_vip()
    End Sub

    Private Sub Load_vip()
        Dim sqlCnn As New SqlClient.SqlConnection(sqlconec)
        Dim sqlAdap As New SqlClient.SqlDataAdapter("Select ms,ma,giam from vip where ms_company=@ms_company", sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim dt As New DataTable
        ' Cleared before the fill so a reload does not duplicate rows. Cells 0, 1 and 2 hold ms,
        ' ma and giam, which the click handler reads back.
        grv_vip.Rows.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                grv_vip.Rows.Add(dt.Rows(i)("ms"), dt.Rows(i)("ma"), dt.Rows(i)("giam"))
            Next
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>Runs one insert, update or delete of vip; True when a row changed.</summary>
    Function save_vip(sql As String) As Boolean
        Dim sqlCnn As New SqlClient.SqlConnection(sqlconec)
        Dim sqlCmd As New SqlClient.SqlCommand(sql, sqlCnn)
        Try
            sqlCmd.Parameters.AddWithValue("@ma", tx_ma.Text)
            ' An empty discount is stored as "0", and "10" is stored as 10. Text that is not a
            ' number makes CDbl throw, which the Catch turns into False.
            sqlCmd.Parameters.AddWithValue("@giam", CStr(CDbl(If(tx_giam.Text = "", "0", tx_giam.Text))))
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' All five parameters are bound on every call; the update and delete use only some of
            ' them.
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCnn.Open()
            Return sqlCmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        ' Only adding requires a code; an empty discount is accepted and saved as 0.
        If tx_ma.Text.Length < 1 Then
            MessageBox.Show("Vui lòng nhập mã VIP.")
        ElseIf save_vip("Insert into vip (ma,giam,ms_company,ms_chuoi) Values (@ma,@giam,@ms_company,@ms_chuoi)") Then
            Load_vip()
            MessageBox.Show("Thêm VIP thành công.")
        Else
            MessageBox.Show("Thêm VIP thất bại.")
        End If
    End Sub

    Private Sub bt_change_Click(sender As Object, e As EventArgs) Handles bt_change.Click
        ' Change asks for no confirmation and checks no field. It targets the row last clicked,
        ' through lbl_ms, and returns False when that code matches no row.
        If save_vip("Update vip set ma=@ma,giam=@giam where ms=@ms") Then
            Load_vip()
            MessageBox.Show("Thay đổi VIP thành công.")
        Else
            MessageBox.Show("Thay đổi VIP thất bại.")
        End If
    End Sub

    Private Sub bt_remove_Click(sender As Object, e As EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ VIP này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If save_vip("Delete from vip where ms=@ms") Then
                Load_vip()
                MessageBox.Show("Gỡ bỏ VIP thành công.")
            Else
                MessageBox.Show("Gỡ bỏ VIP thất bại.")
            End If
        End If
    End Sub

    Private Sub grv_vip_MouseClick(sender As Object, e As MouseEventArgs) Handles grv_vip.MouseClick
        Try
            Dim row As DataGridViewRow = grv_vip.CurrentRow
            ' A null cell throws partway through; the empty Catch leaves the fields that were
            ' already set as they are.
            lbl_ms.Text = row.Cells(0).Value.ToString
            tx_ma.Text = row.Cells(1).Value.ToString
            tx_giam.Text = row.Cells(2).Value.ToString
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
End Class
