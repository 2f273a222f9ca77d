' Edits the account-level savehistory setting, which is stored as a combo index. On load the combo
' is set from Form1.tx_savehistory, and the save button is enabled only while the selection
' differs from that stored value. Saving asks for confirmation, writes the index to taikhoan for
' the current company and, on success, copies it back to Form1 so later comparisons use the new
' value.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class Savehistory
    Dim sqlStr As String = "", sqlCnn As New SqlClient.SqlConnection, sqlCmd As New SqlClient.SqlCommand
    Dim sqlconec As String

    Private Sub Savehistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index here raises SelectedIndexChanged, which finds it equal to the stored
        ' value and disables the save button. The text is converted to an integer implicitly.
        cb_savehistory.SelectedIndex = Form1.tx_savehistory.Text
        sqlconec = Form1.tx_sql.Text
    End Sub

    Private Sub cb_savehistory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_savehistory.SelectedIndexChanged
        If cb_savehistory.SelectedIndex = Form1.tx_savehistory.Text Then
            bt_save.Enabled = False
        Else
            bt_save.Enabled = True
        End If
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_save.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi lịch sử xóa món?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If chang_info() = True Then
                MessageBox.Show("Thay đổi thành công.")
                bt_save.Enabled = False
                Form1.tx_savehistory.Text = cb_savehistory.SelectedIndex

            Else
                MessageBox.Show("Thay đổi thất bại.")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Updates every taikhoan row of the current company and returns True when at least one row
    ''' changed. Exceptions are swallowed, so any failure returns the default False.
    ''' </summary>
    Function chang_info() As Boolean
        Try


            sqlCnn = New SqlClient.SqlConnection(sqlconec)
            sqlCnn.Open()

            sqlStr = "Update taikhoan set savehistory=@savehistory "
            sqlStr &= "where ms_company=@ms_company"

            sqlCmd.Connection = sqlCnn
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            ' The index is stored as a string, so choosing the item at index 2 writes "2".
            sqlCmd.Parameters.AddWithValue("@savehistory", CStr(cb_savehistory.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            Dim songay As Integer
            songay = sqlCmd.ExecuteNonQuery()
            If songay > 0 Then
                chang_info = True
                Exit Function
            End If
            chang_info = False
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try

    End Function
End Class
