' Closes a cashier's shift. The handler totals the logged-in employee's unclosed bills and adds
' that total to the chain's latest cash-book balance. It then writes a new income row to thuchi
' and flags the bills as closed before quitting the application. The connection string, employee,
' company and chain values all come from controls on Form1, so Form1 must be filled in before this
' form opens.
Imports System.Data.SqlClient

Public Class Ketthucca
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim sqlDr As SqlDataReader
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the connection string that the Load handler copies from Form1; the save handler
    ''' depends on it being set first.
    ''' </summary>
    Dim sqlconec As String

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_login.Click
        Application.Exit()
    End Sub

    Private Sub bt_save_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_save_login.Click
        If MsgBox("Bạn chắc chắn chốt ca và thoát tài khoản?", MsgBoxStyle.OkCancel, "Chú ý!") = MsgBoxResult.Ok Then
            Dim tien_chot_ca As Double
            Dim tien_thu_chi_truoc As Double
            ' ISNULL turns "no open bills" into 0, which sends control to the Else branch: the app
            ' exits without writing a cash-book row.
            sqlStr = "Select ISNULL(SUM(tongtien), 0) from bill1 where ms_nv=@ms_nv and chotca=0"
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd = New SqlCommand(sqlStr, sqlCnn)
            ' This parameter stays on sqlCmd, so the later insert and update reuse @ms_nv without
            ' adding it again.
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            Try
                sqlCnn.Open()
                tien_chot_ca = Convert.ToDouble(sqlCmd.ExecuteScalar())
                If tien_chot_ca > 0 Then
                    sqlStr = "Select top 1 ton from thuchi where "
                    sqlStr &= "ms_chuoi=@ms_chuoi order by ms desc"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                    tien_thu_chi_truoc = Convert.ToDouble(sqlCmd.ExecuteScalar())
                    ' New balance = previous balance + shift total, e.g. 2000000 + 500000 =
                    ' 2500000, which is stored in ton.
                    tien_thu_chi_truoc += tien_chot_ca
                    sqlStr = "Insert into thuchi (ms_khach,name_khach,diachi_khach,sdt_khach,"
                    sqlStr &= "diengiai,thu_sl,thu_gia,thu_thanhtien,chi_sl,chi_gia,chi_thanhtien,"
                    sqlStr &= "ton,thoigian,nhanvien,ms_nv,kind,ms_company,ms_chuoi)"
                    ' The employee's code, name, address and hotline fill the customer columns.
                    ' The shift total goes into the income columns and the expense columns are
                    ' zero.
                    sqlStr &= "Values (@ms_nv,"
                    sqlStr &= "@name_nv,"
                    sqlStr &= "@diachi,"
                    sqlStr &= "@hotline,"
                    sqlStr &= "N'Tiền chốt ca: ' + @name_nv,"   'diengiai
                    sqlStr &= "N'" & 1 & "',"   'thu_sl
                    sqlStr &= "N'" & tien_chot_ca & "',"    'thu_gia
                    sqlStr &= "N'" & tien_chot_ca & "',"    'thu_thanhtien
                    sqlStr &= "N'" & 0 & "',"   'chi_sl
                    sqlStr &= "N'" & 0 & "',"    'chi_gia
                    sqlStr &= "N'" & 0 & "',"    'chi_thanhtien
                    sqlStr &= "N'" & tien_thu_chi_truoc & "',getdate()," ' thoigian
                    sqlStr &= "@name_nv,"   ' nhanvien
                    sqlStr &= "@ms_nv,"   ' ms_nv
                    sqlStr &= "N'" & 0 & "',@ms_company,@ms_chuoi)"   'kind, ms_company, ms_chuoi
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.AddWithValue("@name_nv", Form1.tx_name_login.Text)
                    sqlCmd.Parameters.AddWithValue("@diachi", Form1.lbl_diachi.Text)
                    sqlCmd.Parameters.AddWithValue("@hotline", Form1.lbl_hotline.Text)
                    sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    Dim dong As Integer = sqlCmd.ExecuteNonQuery()
                    ' The bills are only flagged after the insert reports a row. If no row was
                    ' inserted, the form stays open and shows no message.
                    If dong > 0 Then
                        ' Flags every bill of this employee, including ones already closed, so the
                        ' update's row count is rarely zero.
                        sqlStr = "Update bill1 set chotca=N'" & 1 & "' "
                        sqlStr &= "where ms_nv=@ms_nv"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        dong = sqlCmd.ExecuteNonQuery()
                        If dong > 0 Then
                            Application.Exit()
                        Else
                            MessageBox.Show("Chốt ca thất bại, vui lòng thử lại.")
                        End If
                    End If
                Else
                    Application.Exit()
                End If

            Catch ex As Exception
                ' The insert and update are separate commands with no transaction, so an error
                ' after the insert leaves the new thuchi row in place.
                MessageBox.Show(ex.Message)
            Finally
                ' The connection is closed and disposed on every path, including after
                ' Application.Exit, because that call returns normally.
                sqlCnn.Close()
                sqlCnn.Dispose()
            End Try
        End If
    End Sub

    Private Sub Ketthucca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        sqlconec = Form1.tx_sql.Text
    End Sub

End Class
