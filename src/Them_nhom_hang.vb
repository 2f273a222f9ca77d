''' <summary>
''' The product groups of table nhomhang, the twin of Add_nhom_nl (ingredient groups). The group
''' "Tất cả", which other forms read as all groups, is left out of the list, so it can be neither
''' renamed nor removed.
''' </summary>
Public Class Them_nhom_hang
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Load_nhom_menu and save_nhom each replace sqlCnn (and the load replaces sqlAdap) with a new
    ''' instance per call. The single sqlCmd is reused, so its connection, text and parameters are
    ''' reset before each use.
    ''' </summary>
    Dim sqlCnn As New SqlClient.SqlConnection
    Dim sqlCmd As New SqlClient.SqlCommand
    Dim sqlAdap As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Set from Form1 in the Load handler before the first query; every method here builds its
    ''' connection from it.
    ''' </summary>
    Dim sqlconec As String

    Private Sub Load_nhom_menu()
        ' The group "Tất cả" is filtered out, so it never reaches the grid and cannot be clicked,
        ' renamed or removed here. Only the current company's groups are listed.
        sqlStr = "Select * from nhomhang where tennhom <> N'Tất cả' and ms_company=@ms_company"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' The grid is emptied before every fill, so a reload after add, change or remove does not
        ' duplicate rows. If the query then fails, the grid stays empty and no message is shown.
        grv_menu_nhom.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Cell 0 holds msnhom and cell 1 holds tennhom; the grid click handler reads them
                ' back by these indices.
                grv_menu_nhom.Rows.Add(dt.Rows(i).Item("msnhom"), dt.Rows(i).Item("tennhom"))
            Next
            ' This runs only when the company has no group other than "Tất cả". The row "Tất cả"
            ' is then looked up and inserted if absent. A company that already has other groups is
            ' not checked here.
            If dt.Rows.Count = 0 Then
                sqlStr = "Select msnhom from nhomhang where tennhom = N'Tất cả' and ms_company=@ms_company"
                sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)
                ' Fill appends to dt, which was empty, so any row found here is the "Tất cả" row.
                ' The insert reuses sqlCmd, whose connection is the one opened above.
                If dt.Rows.Count <= 0 Then
                    sqlStr = "Insert nhomhang (tennhom,ms_company) Values(N'Tất cả',@ms_company)"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    sqlCmd.ExecuteNonQuery()
                End If
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>Runs one insert, update or delete of nhomhang; True when a row changed.</summary>
    Function save_nhom(sql As String, tennhom As String) As Boolean
        ' All three parameters are bound on every call, whichever of them the SQL uses. @msnhom
        ' comes from lbl_ms_nhom, which the grid click sets.
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlCmd.CommandText = sql
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@tennhom", tennhom)
            sqlCmd.Parameters.AddWithValue("@msnhom", lbl_ms_nhom.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' True only when at least one row changed, so an update or delete whose msnhom matches
            ' nothing returns False. The Finally block still closes the connection after the
            ' Return.
            Return sqlCmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            ' Any database error becomes a plain False, and the caller shows only its generic
            ' failure message.
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        If tx_select.Text.Length < 1 Then
            MessageBox.Show("Vui lòng nhập tên nhóm mới.")
            Exit Sub
        End If
        ' After a successful insert the list is reloaded and QL_ban_hang's ti_load_nhom timer is
        ' started.
        If save_nhom("Insert into nhomhang (tennhom,ms_company) Values (@tennhom,@ms_company)", tx_select.Text) Then
            Load_nhom_menu()
            tx_select.Clear()
            MessageBox.Show("Tạo nhóm menu SP dịch vụ mới thành công.")
            QL_ban_hang.ti_load_nhom.Start()
        Else
            MessageBox.Show("Tạo nhóm menu SP dịch vụ mới thất bại.")
        End If
    End Sub

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        ' The confirmation is asked before the name is checked, so an empty name is reported only
        ' after the user answers Yes.
        If MsgBox("Bạn chắc chắn muốn thay đổi nhóm hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_select.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập tên nhóm cần sữa.")
                Exit Sub
            End If
            ' The update targets the row last clicked, through lbl_ms_nhom. It is not filtered by
            ' company.
            If save_nhom("Update nhomhang set tennhom=@tennhom where msnhom=@msnhom", tx_select.Text) Then
                Load_nhom_menu()
                MessageBox.Show("Thay đổi nhóm menu SP dịch vụ thành công.")
                QL_ban_hang.ti_load_nhom.Start()
            Else
                MessageBox.Show("Thay đổi nhóm menu SP dịch vụ thất bại.")
            End If
        End If
    End Sub

    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ nhóm hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            ' The delete needs only @msnhom, so an empty name is passed.
            If save_nhom("delete from nhomhang where msnhom=@msnhom", "") Then
                Load_nhom_menu()
                ' Resets the form to add mode, because lbl_ms_nhom still holds the deleted group's
                ' code.
                bt_nhap_moi_Click(bt_nhap_moi, EventArgs.Empty)
                MessageBox.Show("Gỡ bỏ nhóm thành công.")
                QL_ban_hang.ti_load_nhom.Start()
            Else
                MessageBox.Show("Gỡ bỏ nhóm thất bại.")
            End If
        End If
    End Sub

    Private Sub grv_menu_nhom_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_menu_nhom.MouseClick
        Try
            ' A click with no current row, or on an empty cell, throws; the empty Catch ignores it
            ' and the form stays in its current mode.
            Dim index As Integer = grv_menu_nhom.CurrentRow.Index
            If grv_menu_nhom.Rows(index).Cells(0).Value.ToString <> "" Then
                lbl_ms_nhom.Text = grv_menu_nhom.Rows(index).Cells(0).Value.ToString
                tx_select.Text = grv_menu_nhom.Rows(index).Cells(1).Value.ToString
                ' Selecting a row switches the form to edit mode: only change and remove stay
                ' enabled until bt_nhap_moi is pressed.
                bt_add.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt_nhap_moi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_nhap_moi.Click
        ' lbl_ms_nhom is not cleared; disabling change and remove is what keeps the old code from
        ' being used.
        tx_select.Clear()
        bt_add.Enabled = True
        bt_change.Enabled = False
        bt_remove.Enabled = False
        tx_select.Focus()
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub Them_nhom_hang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        Load_nhom_menu()
    End Sub
End Class
