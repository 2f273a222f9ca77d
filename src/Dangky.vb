Imports System.Data.SqlClient
''' <summary>
''' Registration form that creates a new account. On load it records a local Windows account SID.
''' Keystroke handlers limit the login and password boxes to letters, digits and backspace, and the
''' accept button checks field lengths before calling check_and_save. check_and_save first rejects
''' the request if the login name or company already exists. Otherwise, inside one transaction, it
''' inserts the taikhoan row, reads back its ms, creates dependent rows in info_company,
''' limit_alert, vip and set_print, and writes the keys back to taikhoan. The form-level connection,
''' command, adapter and table are shared across these steps, and on success control returns to
''' Form1 with its login boxes filled.
''' </summary>
Public Class Dangky
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Read once when the form instance is constructed, so later changes to Form1's connection text
    ''' are not seen by this instance.
    ''' </summary>
    Dim sqlconec As String = Form1.tx_sql.Text
    Dim namecpu As String
    Private Sub Dangky_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Queries WMI for local user accounts; the loop overwrites namecpu on each pass, so it
        ' ends holding the SID of the last account returned, which check_and_save stores in the
        ' namecpu column.
        Dim obj = GetObject("winmgmts:\\.\root\cimv2")
        For Each Objitem In obj.ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE")
            namecpu = Objitem.SID
        Next
    End Sub

    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        ' Returns to the login form; Form1 is the default instance, the same window that supplies
        ' the connection and version text.
        Form1.Show() : Me.Close()
    End Sub

    Private Sub txt_taikhoan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_taikhoan.KeyPress
        ' Lets through letters (any Unicode letter, accented ones included), digits and backspace
        ' (Chr(8)); any other key shows a warning, and setting Handled drops the character.
        If Char.IsNumber(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And e.KeyChar <> Chr(8) Then
            MessageBox.Show("Chỉ được nhập chữ và số !")
            e.Handled = True
        End If
    End Sub
    Private Sub txt_pass1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_pass1.KeyPress
        ' Same filter as the login box, so typed passwords hold only letters and digits.
        If Char.IsNumber(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And e.KeyChar <> Chr(8) Then
            MessageBox.Show("Password chỉ được nhập chữ và số !")
            e.Handled = True
        End If
    End Sub
    Private Sub txt_pass2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_pass2.KeyPress
        ' The confirmation box uses the same filter as the password box so the two entries can
        ' match.
        If Char.IsNumber(e.KeyChar) = False And Char.IsLetter(e.KeyChar) = False And e.KeyChar <> Chr(8) Then
            MessageBox.Show("Password chỉ được nhập chữ và số !")
            e.Handled = True
        End If
    End Sub

    Private Sub bt_accep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_accep.Click
        ' Checks run in order and stop at the first failure, which shows a message and moves focus
        ' to that box; minimums are 6 characters for login and display names, 4 for the company,
        ' 10 for phone plus 6 for email, and 6 for the password.
        If txt_taikhoan.TextLength < 6 Then
            MsgBox("Tên tài khoản đăng nhập quá ngắn !", vbOKOnly, "Chú ý !")
            txt_taikhoan.Focus()
        ElseIf txt_ten.TextLength < 6 Then
            MsgBox("Tên hiển thị quá ngắn !", vbOKOnly, "Chú ý !")
            txt_ten.Focus()
        ElseIf txt_company.TextLength < 4 Then
            MsgBox("Tên Karaoke quá ngắn !", vbOKOnly, "Chú ý !")
            txt_company.Focus()
        ElseIf txt_cellphone.TextLength < 10 Or txt_email.TextLength < 6 Then
            ' A 9-character phone or a 5-character email fails here even if the other is long
            ' enough, and focus goes to the phone box in both cases.
            MsgBox("Điện thoaị / Email nhập không đúng !", vbOKOnly, "Chú ý !")
            txt_cellphone.Focus()
        ElseIf txt_pass1.TextLength < 6 Then
            MsgBox("Password quá ngắn !", vbOKOnly, "Chú ý !")
            txt_pass1.Clear()
            txt_pass1.Focus()
        ElseIf txt_pass1.Text <> txt_pass2.Text Then
            ' On mismatch both password boxes are cleared so the user retypes the pair.
            MsgBox("Xác nhận password không đúng !", vbOKOnly, "Chú ý !")
            txt_pass1.Clear()
            txt_pass2.Clear()
            txt_pass1.Focus()
        Else
            ' Reached only when every check above passes.
            check_and_save()
        End If
    End Sub

    Public Function check_and_save() As Boolean
        ' The duplicate check matches on company OR login name, so either one already existing
        ' blocks registration; Replace doubles single quotes, so O'Hara becomes N'O''Hara' inside
        ' the literal.
        sqlStr = "Select * from taikhoan Where company = N'" & txt_company.Text.Replace("'", "''") & "' or taikhoan = N'"
        sqlStr = sqlStr + txt_taikhoan.Text.Replace("'", "''") + "'"
        ' A fresh connection is built on each call from the connection text captured at
        ' construction, and the shared command is pointed at it.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' Fill appends rows, so the shared table is emptied first; the same clearing precedes each
        ' later Fill so Rows(0) belongs to the latest query.
        dt.Clear()
        ' Declared before Try so Finally can inspect it even when an error occurs before the
        ' transaction begins.
        Dim tran As SqlTransaction = Nothing
        Try
            sqlCnn.Open() : sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                MsgBox("Tên đăng nhập / Tên Karaoke đã đăng ký !", MsgBoxStyle.Critical, "Lỗi !")
            Else
                ' The new account gets fixed flags (admin 2, the six ql columns 1), a start date
                ' of now, and a date_limit of GetDate() + 8, which SQL Server reads as eight days
                ' later.
                sqlStr = "Insert Into taikhoan (taikhoan,matkhau,name,admin,qlbanhang,qlkhachhang,qlhang,qltaikhoan,qlphieuin,qlcaidat,"
                sqlStr = sqlStr + "phone,email,company,adress,date_star,date_limit,namecpu,buy,ms_company,xem_tc,xem_bill,number,version,dealers,number_chuoi,ms_chuoi,kind_for) Values(N'" + txt_taikhoan.Text.Replace("'", "''") + "',N'" + txt_pass1.Text.Replace("'", "''") + "',N'" + txt_ten.Text.Replace("'", "''") + "',"
                sqlStr = sqlStr + "2,1,1,1,1,1,1,N'" + txt_cellphone.Text.Replace("'", "''") + "',N'" + txt_email.Text.Replace("'", "''") + "',N'" + txt_company.Text.Replace("'", "''") + "',"
                sqlStr = sqlStr + "N'" + txt_adress.Text.Replace("'", "''") + "',GetDate(),GetDate() + 8,N'" + namecpu.Replace("'", "''") + "',N'" & 0 & "',"
                sqlStr = sqlStr + "0,1,1,3,N'" & Form1.tx_version.Text & "',"
                sqlStr = sqlStr + "'',1,0,0)"
                sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                ' The transaction is attached to the shared command once, so every later
                ' ExecuteNonQuery on sqlCmd runs inside it.
                tran = sqlCnn.BeginTransaction() : sqlCmd.Transaction = tran
                Dim is_act As Integer = sqlCmd.ExecuteNonQuery
                If is_act > 0 Then
                    Dim ms_company As String
                    Dim ms_chuoi As String
                    ' Reads back the ms of the row just inserted, found by login name, which the
                    ' earlier duplicate check kept from matching any older row.
                    sqlStr = "Select ms from taikhoan where taikhoan = N'" & txt_taikhoan.Text.Replace("'", "''") & "'"
                    dt.Clear()
                    sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                    ' SqlClient refuses to run a command on a connection with a pending local
                    ' transaction unless the command is enlisted in it, so each new adapter's
                    ' select is given tran.
                    sqlAdap.SelectCommand.Transaction = tran
                    sqlAdap.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        ' The account's ms becomes ms_company, the key tying every following
                        ' insert to this account.
                        ms_company = dt.Rows(0).Item("ms").ToString
                        sqlStr = "Insert into info_company (name1,name2,mst,stk,bank,diachi,hotline,logo,ms_company,md) "
                        sqlStr = sqlStr + "Values(N'" + txt_company.Text.Replace("'", "''") + "',N'',N'',"
                        sqlStr = sqlStr + "N'000000000000000',N'Eximbank chi nhánh Đà Nẵng',N'" + txt_adress.Text.Replace("'", "''") + "',"
                        sqlStr = sqlStr + "N'" + txt_cellphone.Text.Replace("'", "''") + "',N'D:\Project software\Logo\logo_png_100.png',N'" & ms_company & "',0)"
                        sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                        Dim is_act2 As Integer = sqlCmd.ExecuteNonQuery
                        If is_act2 > 0 Then
                            sqlStr = "Select ms from info_company where ms_company = N'" & ms_company.Replace("'", "''") & "'"
                            dt.Clear()
                            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                            sqlAdap.SelectCommand.Transaction = tran
                            sqlAdap.Fill(dt)
                            If dt.Rows.Count > 0 Then
                                ' The info_company row's ms becomes ms_chuoi; the limit_alert, vip
                                ' and set_print rows are each tagged with both keys.
                                ms_chuoi = dt.Rows(0).Item("ms").ToString
                                sqlStr = "Insert limit_alert (limit_full,limit_empty,status,ms_company,ms_chuoi) "
                                sqlStr = sqlStr + "Values(100,5,1,"
                                sqlStr = sqlStr + "N'" & ms_company & "',N'" & ms_chuoi & "')"
                                sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                                Dim is_act3 As Integer = sqlCmd.ExecuteNonQuery
                                ' Each insert runs only if the previous one affected at least one
                                ' row.
                                If is_act3 > 0 Then
                                    sqlStr = "Insert vip (ma,giam,ms_company,ms_chuoi) "
                                    sqlStr = sqlStr + "Values(N'VIP0',0,"
                                    sqlStr = sqlStr + "N'" & ms_company & "',N'" & ms_chuoi & "')"
                                    sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                                    Dim is_act4 As Integer = sqlCmd.ExecuteNonQuery
                                    If is_act4 > 0 Then
                                        sqlStr = "Insert set_print (paper,machine,ms_company,ms_chuoi) "
                                        sqlStr = sqlStr + "Values(0,0,"
                                        sqlStr = sqlStr + "N'" & ms_company & "',N'" & ms_chuoi & "')"
                                        sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                                        Dim is_act5 As Integer = sqlCmd.ExecuteNonQuery
                                        If is_act5 > 0 Then
                                            ' Writes both keys onto the account row itself,
                                            ' matched by its ms; only if this touches a row is the
                                            ' transaction committed.
                                            sqlStr = "Update taikhoan set ms_company=N'" & ms_company & "',ms_chuoi=N'" & ms_chuoi & "'"
                                            sqlStr = sqlStr + " where ms='" & ms_company & "'"
                                            sqlCmd.CommandText = sqlStr : sqlCmd.CommandType = CommandType.Text
                                            Dim is_act6 As Integer = sqlCmd.ExecuteNonQuery
                                            If is_act6 > 0 Then
                                                tran.Commit()
                                                MsgBox("Tạo tài khoản thành công !", MsgBoxStyle.Information, "Ok !")
                                                ' Hands the new login name and password to Form1's
                                                ' login boxes and focuses its login button so the
                                                ' user can sign in straight away.
                                                Form1.Show()
                                                Form1.tx_taikhoan.Text = txt_taikhoan.Text
                                                Form1.tx_pass.Text = txt_pass1.Text
                                                Form1.Height = 279
                                                Form1.bt_dangnhap.Focus()
                                                Me.Close()
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                MsgBox("Tạo tài khoản thất bại !", MsgBoxStyle.OkOnly, "Lỗi !")
                            End If
                        End If
                    End If
                Else
                    MsgBox("Tạo tài khoản thất bại !", MsgBoxStyle.OkOnly, "Lỗi !")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Lỗi !")
        Finally
            ' After Commit the transaction's Connection is Nothing, so this rolls back only a
            ' transaction left uncommitted by an exception or by a step that affected zero rows.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
            ' Closes and disposes the shared connection, adapter and command whatever the outcome.
            sqlCnn.Close() : sqlAdap.Dispose() : sqlCmd.Dispose() : sqlCnn.Dispose()
        End Try
    End Function
End Class
