' Edits one limit_alert row, the one matching the company and chain codes typed in Form1. On load
' it takes the connection string from Form1, reads the first matching row into the two limit boxes
' and the status combo, and keeps the row's ms key in a field. The save button checks both limits
' and then calls chang_info, which updates the row by that key. The update therefore depends on
' load_info having run first.
Imports System.Data
Imports System.Data.SqlClient


Public Class Set_alert_sl_hang
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Taken from Form1.tx_sql on load; both load_info and chang_info open their connections with
    ''' it.
    ''' </summary>
    Dim sqlconec As String
    Dim sothuc1, sothuc2 As Double
    ''' <summary>
    ''' Primary key of the row shown. It stays Nothing when no row matched, and chang_info then
    ''' sends an empty string.
    ''' </summary>
    Dim ms As String
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    Private Sub load_info()

        sqlStr = "Select top 1 * from limit_alert where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt1 As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt1)

            ' With no matching row the boxes keep their designer values and ms stays unset.
            If dt1.Rows.Count > 0 Then
                ms = dt1.Rows(0)("ms").ToString()
                tx_full.Text = dt1.Rows(0)("limit_full").ToString
                tx_empty.Text = dt1.Rows(0)("limit_empty").ToString
                ' status holds the combo's index as text, so "1" selects the second entry. This
                ' mirrors how chang_info stores it.
                cb_alow.SelectedIndex = CInt(dt1.Rows(0)("status").ToString())

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
    Private Sub Set_alert_sl_hang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before load_info, which builds its connection from sqlconec.
        sqlconec = Form1.tx_sql.Text
        load_info()
    End Sub
    Private Sub tx_full_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_full.KeyPress
        ' Code 8 is backspace, which stays allowed. Every other non-digit keystroke is swallowed,
        ' so typed input holds only digits.
        If Asc(e.KeyChar) <> 8 Then
            If (Char.IsDigit(e.KeyChar) = False) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub tx_empty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_empty.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If (Char.IsDigit(e.KeyChar) = False) Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub bt_changeinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_changeinfo.Click
        If MsgBox("B" & ChrW(7841) & "n ch" & ChrW(7855) & "c ch" & ChrW(7855) & "n thay " & ChrW(273) & "" & ChrW(7893) & "i n" & ChrW(224) & "y?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_full.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập gia trị.")
                tx_full.Clear()
                tx_full.Focus()
            Else
                ' The full limit must be at least 5. For example, "4" is rejected and the box is
                ' cleared.
                sothuc1 = CDbl(Format(tx_full.Text, ""))
                If sothuc1 < 5 Then
                    MessageBox.Show("M" & ChrW(7913) & "c này quá bé.")
                    tx_full.Clear()
                    tx_full.Focus()
                Else
                    If tx_empty.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập gia trị.")
                        tx_empty.Clear()
                        tx_empty.Focus()
                    Else
                        sothuc2 = CDbl(Format(tx_empty.Text, ""))
                        ' The empty limit must be strictly below the full limit. With full 10, an
                        ' empty value of 3 passes, while 10 is rejected.
                        If sothuc2 >= sothuc1 Then
                            MessageBox.Show("Hai m" & ChrW(7913) & "c không " & ChrW(273) & "úng")
                            tx_empty.Clear()
                            tx_empty.Focus()
                        Else
                            ' The start on QL_ban_hang.ti_alert_hang runs only when the update
                            ' changed at least one row.
                            If chang_info() Then
                                MessageBox.Show("Thay " & ChrW(273) & "" & ChrW(7893) & "i m" & ChrW(7913) & "c th" & ChrW(244) & "ng b" & ChrW(225) & "o th" & ChrW(224) & "nh công.")
                                QL_ban_hang.ti_alert_hang.Start()
                            Else
                                MessageBox.Show("Thay " & ChrW(273) & "" & ChrW(7893) & "i m" & ChrW(7913) & "c th" & ChrW(244) & "ng b" & ChrW(225) & "o th" & ChrW(7845) & "t b" & ChrW(7841) & "i.")
                            End If
                        End If

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the UPDATE affects a row with key ms. A zero count gives False, and
    ''' so does any caught exception, because the function then ends without a Return.
    ''' </summary>
    Public Function chang_info() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update limit_alert set limit_full=@limit_full,"
            sqlStr = sqlStr & "limit_empty=@limit_empty,"
            sqlStr = sqlStr & "status=@status"
            sqlStr = sqlStr & " where ms=@ms"
            sqlCmd.CommandText = sqlStr 'gan cau lenh vao sqlcommand
            sqlCmd.CommandType = CommandType.Text
            ' sqlCmd is a shared field, so old parameters are cleared before the four below are
            ' added.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@limit_full", tx_full.Text)
            sqlCmd.Parameters.AddWithValue("@limit_empty", tx_empty.Text)
            ' Stored as the index text so load_info can turn it back with CInt.
            sqlCmd.Parameters.AddWithValue("@status", CStr(cb_alow.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@ms", If(ms, ""))
            Dim sosanh As Integer = sqlCmd.ExecuteNonQuery()
            If sosanh > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            ' The connection is closed and disposed whether the update succeeded or threw.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
End Class
