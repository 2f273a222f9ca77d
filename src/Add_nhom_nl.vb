' Provides a form for adding, renaming and deleting ingredient groups (table nhomnl) belonging to
' the company code shown on Form1. The Load handler first copies the connection string from Form1,
' and every later query depends on it. The grid is then filled. Clicking a grid row copies its id
' and name into lbl_ms_nhom and tx_select, and the rename and delete commands act on those two
' controls. Each command opens a fresh connection but reuses the shared sqlCmd field. After a
' change succeeds, the grid is reloaded and QL_ban_hang's ti_load_nl_nhom timer is started.
Imports System.Data.SqlClient

Public Class Add_nhom_nl
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string, set only in Add_nhom_nl_Load. It is empty until that handler runs.
    ''' </summary>
    Dim sqlconec As String

    Private Sub Load_nhom_menu()
        ' The catch-all group N'Tất cả' is excluded from the grid, so it cannot be selected here
        ' for renaming or deleting.
        sqlStr = "Select * from nhomnl where tennhom <> N'Tất cả' and ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Clear must run before the loop, because the loop writes cells by absolute row index
        ' starting at 0.
        grv_menu_nhom.Rows.Clear()

        Dim dt As New DataTable
        Dim i As Integer
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' Only count-1 rows are added, and the last record is written into the row
                    ' left in the grid after Clear. This requires the grid to still hold exactly
                    ' one row after Clear. With 3 records, 2 rows are added and rows 0, 1 and 2
                    ' are filled.
                    If i <> dt.Rows.Count - 1 Then
                        grv_menu_nhom.Rows.Add()
                    End If
                    grv_menu_nhom.Rows(i).Cells(0).Value = dt.Rows(i).Item("msnhom")
                    grv_menu_nhom.Rows(i).Cells(1).Value = dt.Rows(i).Item("tennhom")
                Next
            Else
                ' Runs only when the company has no group other than the catch-all one. It checks
                ' whether the catch-all group exists and creates it if it does not. Because of
                ' this, a company's first load always gets that default row.
                sqlStr = "Select msnhom from nhomnl where tennhom = N'Tất cả' and ms_company=@ms_company"
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)
                If dt.Rows.Count <= 0 Then
                    sqlStr = "Insert nhomnl (tennhom,ms_company) "
                    sqlStr += "Values(N'Tất cả',"
                    sqlStr = sqlStr & "@ms_company)"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    ' sqlCmd was bound to sqlCnn at the top of the method, and that connection is
                    ' still open here. msnhom is omitted from the insert, so the database must
                    ' supply it.
                    sqlCmd.ExecuteNonQuery()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Không thể tải danh sách nhóm nguyên liệu: " & ex.Message)
            ' Return inside Catch still runs the Finally block, so the connection and adapter are
            ' closed and disposed either way.
            Return
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        If tx_select.Text.Length < 1 Then
            MessageBox.Show("Vui lòng nhập tên nhóm mới.")
            Exit Sub
        End If

        ' The grid is reloaded and the input cleared only after the insert reports a row affected.
        If add_new() Then
            Load_nhom_menu()
            tx_select.Clear()
            MessageBox.Show("Tạo nhóm nguyên liệu mới thành công.")
            QL_ban_hang.ti_load_nl_nhom.Start()
        Else
            MessageBox.Show("Tạo nhóm nguyên liệu mới thất bại.")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when ExecuteNonQuery reports at least one affected row. If any exception
    ''' occurs, the empty Catch leaves the function's default result of False, so a failure shows
    ''' the generic failure message and no detail.
    ''' </summary>
    Function add_new() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Insert into nhomnl (tennhom,ms_company)"
            sqlStr = sqlStr + "Values (@tennhom,@ms_company)"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@tennhom", tx_select.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' The name is stored as typed. No duplicate check is made, so the same name can be
            ' added twice for one company.
            Dim reader As Integer = sqlCmd.ExecuteNonQuery()
            If reader > 0 Then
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

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        ' The confirmation is asked before the empty-name check. Answering No skips both the check
        ' and the update.
        If MsgBox("Bạn chắc chắn muốn thay đổi nhóm hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_select.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập tên nhóm cần sữa.")
                Exit Sub
            End If

            If chang_nhom() Then
                Load_nhom_menu()
                MessageBox.Show("Thay đổi nhóm nguyên liệu thành công.")
                QL_ban_hang.ti_load_nl_nhom.Start()
            Else
                MessageBox.Show("Thay đổi nhóm nguyên liệu thất bại.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates only by msnhom, taken from lbl_ms_nhom as set by the last grid click. ms_company is
    ''' not part of the filter. As in add_new, an exception yields False.
    ''' </summary>
    Function chang_nhom() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update nhomnl set tennhom=@tennhom"
            sqlStr = sqlStr + " where msnhom=@msnhom"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@tennhom", tx_select.Text)
            sqlCmd.Parameters.AddWithValue("@msnhom", lbl_ms_nhom.Text)
            Dim reader As Integer = sqlCmd.ExecuteNonQuery()
            If reader > 0 Then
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

    Private Sub grv_menu_nhom_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_menu_nhom.MouseClick
        Dim index As Integer
        ' If CurrentRow is Nothing, or the clicked row holds no values, ToString throws. The Catch
        ' turns such clicks, for example on the empty row, into a silent no-op.
        index = grv_menu_nhom.CurrentRow.Index
        Try
            If grv_menu_nhom.Rows(index).Cells(0).Value.ToString <> "" Then
                lbl_ms_nhom.Text = grv_menu_nhom.Rows(index).Cells(0).Value.ToString
                tx_select.Text = grv_menu_nhom.Rows(index).Cells(1).Value.ToString
                ' Switches the form into edit mode: adding is disabled until bt_nhap_moi is
                ' clicked or a delete succeeds.
                bt_add.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
            End If
        Catch ex As Exception
            Return
        End Try
    End Sub

    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ nhóm hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_nhom() Then
                Load_nhom_menu()
                tx_select.Clear()
                ' After a delete, the buttons return to add mode, because lbl_ms_nhom still holds
                ' the id of the deleted row.
                bt_add.Enabled = True
                bt_change.Enabled = False
                bt_remove.Enabled = False
                tx_select.Focus()
                MessageBox.Show("Gỡ bỏ nhóm thành công.")
                QL_ban_hang.ti_load_nl_nhom.Start()
            Else
                MessageBox.Show("Gỡ bỏ nhóm thất bại.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the id in lbl_ms_nhom. Zero affected rows, for example an already-deleted id,
    ''' returns False, and so does any exception.
    ''' </summary>
    Function remove_nhom() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "delete from nhomnl "
            sqlStr = sqlStr + "where msnhom=@msnhom"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@msnhom", lbl_ms_nhom.Text)
            Dim reader As Integer = sqlCmd.ExecuteNonQuery()
            If reader > 0 Then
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
    ''' Resets the form to add mode without touching lbl_ms_nhom. Rename and delete stay unreachable
    ''' until another row is clicked.
    ''' </summary>
    Private Sub bt_nhap_moi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_nhap_moi.Click
        tx_select.Clear()
        bt_add.Enabled = True
        bt_change.Enabled = False
        bt_remove.Enabled = False
        tx_select.Focus()
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub Add_nhom_nl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before Load_nhom_menu, because every query builds its connection from this
        ' value.
        sqlconec = Phan_mem_ban_ao_quan.Form1.tx_sql.Text
        Load_nhom_menu()
    End Sub
End Class
