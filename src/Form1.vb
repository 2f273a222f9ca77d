Imports System.IO
''' <summary>
''' Login window for a sales-management client, backed by SQL Server. On load it removes a leftover
''' updater, reads an encoded connection string from resources, identifies the machine by a local
''' account SID and loads a small cache file with the remembered credentials. A login passes through
''' Login, which fills the hidden permission fields. It then goes through machine registration, the
''' cache rewrite, check_limit for the expiry date and load_info, and only then is the main form
''' opened. The methods share one connection, command, adapter and DataTable held in fields; each
''' method rebuilds the connection from sqlconec before use, so sqlconec must be set first.
''' </summary>
Public Class Form1
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlClient.SqlConnection()
    Dim sqlCmd As New SqlClient.SqlCommand()
    Dim sqlAdap As New SqlClient.SqlDataAdapter()
    ''' <summary>
    ''' Shared between Login and check_limit; both call Clear before filling it, so rows never carry
    ''' over between queries.
    ''' </summary>
    Dim dt As New DataTable()
    Dim sqlconec As String
    ''' <summary>
    ''' Login is refused while this is False; only lenght_ changes it from its initial True.
    ''' </summary>
    Dim path_sql As Boolean = True
    ''' <summary>
    ''' Tracks which of the two LAN heights is shown, so that a right-click can toggle between them.
    ''' </summary>
    Dim bolen_hight As Boolean = False
    ''' <summary>
    ''' SID of a local account read through WMI; it links a database account to this machine in
    ''' taikhoan.namecpu.
    ''' </summary>
    Dim namecpu As String
    ''' <summary>
    ''' True when some account already carries this machine's SID; a successful login writes the SID
    ''' only when this is False.
    ''' </summary>
    Dim creatacount As Boolean = False

    ''' <summary>
    ''' Expiry date from the account row and the server's current time, used by check_limit.
    ''' </summary>
    Private ti_limit, ti_datenow As Date
    ''' <summary>
    ''' Whole days left before expiry, as DateDiff computes them; zero or less means expired.
    ''' </summary>
    Dim number_limit As Double
    Dim taovaghi As StreamWriter
    Dim doc As StreamReader
    Dim Odung As String
    Dim Ocungtest As String
    Dim Folderwin As String
    Dim duongdan As String
    Dim duongdanstartup As String
    Dim Win As String
    ''' <summary>
    ''' Loop state for kiemtrawin: 7 means a drive was found, 8 means the search ended. It is a
    ''' field, so it keeps its value after the call.
    ''' </summary>
    Dim tamo As Integer = 0

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim currentDir As String = My.Application.Info.DirectoryPath
        Try
            ' An updater executable left in the program folder is stopped and deleted. WaitForExit
            ' is there so the file is no longer locked when DeleteFile runs.
            If My.Computer.FileSystem.FileExists(currentDir & "\dravedex_update.exe") Then
                Try
                    For Each oneprocess As Process In Process.GetProcessesByName("dravedex_update")
                        oneprocess.Kill()
                        oneprocess.WaitForExit()
                    Next
                Catch ex As Exception
                End Try
                My.Computer.FileSystem.DeleteFile(currentDir & "\dravedex_update.exe")
            End If
        Catch ex As Exception
        End Try

        If My.Computer.Network.IsAvailable() Then
            ' Puts the decoded connection string into tx_sql, which the code copies into sqlconec
            ' further down; every later query depends on this order.
            test_mcha()
            tx_version.Text = "1.6.0.2"

            Dim objWMIService As Object = GetObject("winmgmts:\\.\root\cimv2")
            Dim objUsers As Object = objWMIService.ExecQuery("Select * From Win32_UserAccount Where LocalAccount = TRUE")
            Dim objUser As Object
            ' When several local accounts exist, namecpu ends up with the SID of the last one
            ' enumerated; if none exist, it stays Nothing.
            For Each objUser In objUsers
                namecpu = objUser.SID
            Next

            sqlconec = tx_sql.Text
            ' Unregistered machines get the taller layout, and the flag tells the login handler to
            ' register this SID after a successful login.
            If (check_creat_acount() = False) Then
                Me.Height = 368
                creatacount = False
            Else
                creatacount = True
            End If
            ' Starts the timer; its first tick performs the single version check against the
            ' upversion table.
            ti_update.Start()
        Else
            MsgBox("Vui lòng kiểm tra kết nối Internet !", MsgBoxStyle.Information, "Không thể kết nối !")
            Application.Exit()
        End If


        If System.IO.File.Exists("C:\VICache\catologvi.txt") = True Then
            doc = New StreamReader("C:\VICache\catologvi.txt")
            ' ReadToEnd consumes the whole stream, so this loop body runs at most once.
            While doc.Peek <> -1
                catolog.Text = doc.ReadToEnd
            End While
            doc.Close()
        ElseIf System.IO.File.Exists("D:\VICache\catologvi.txt") = True Then
            doc = New StreamReader("D:\VICache\catologvi.txt")
            While doc.Peek <> -1
                catolog.Text = doc.ReadToEnd
            End While
            doc.Close()
        Else
            ' Neither drive has the cache file, so kiemtrawin creates a fresh one and loads it
            ' into catolog.
            Call kiemtrawin()
        End If

        Try
            If catolog.Lines(8) = "1" Then
                tx_taikhoan.Text = catolog.Lines(9)
                tx_pass.Text = catolog.Lines(10)
                cb_remember_account.Checked = True
            Else
                cb_remember_account.Checked = False
            End If
            duongdan = catolog.Lines(11)
        Catch ex As Exception
        End Try

        WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    Private Sub bt_thoat_Click(sender As System.Object, e As System.EventArgs) Handles bt_thoat.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Looks up the account with a parameterized query and copies its columns into hidden text
    ''' boxes that other forms read, including the permission flags. It also writes this client's
    ''' version string into the row when it differs. It returns True only when a row matched, and
    ''' False on no match or on any error, after showing the error message.
    ''' </summary>
    Function Login() As Boolean
        sqlStr = "SELECT * FROM taikhoan "
        sqlStr &= "WHERE taikhoan = @taikhoan AND matkhau = @matkhau"

        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@taikhoan", tx_taikhoan.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@matkhau", tx_pass.Text)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                tx_ms_login.Text = dt.Rows(0)("ms").ToString
                tx_taikhoan_login.Text = dt.Rows(0)("taikhoan").ToString
                tx_pass_login.Text = dt.Rows(0)("matkhau").ToString
                tx_name_login.Text = dt.Rows(0)("name").ToString
                tx_admin_login.Text = dt.Rows(0)("admin").ToString

                tx_qlbanhang.Text = dt.Rows(0)("qlbanhang").ToString
                tx_qlkhachhang.Text = dt.Rows(0)("qlkhachhang").ToString
                tx_qlhang.Text = dt.Rows(0)("qlhang").ToString
                tx_qltaikhoan.Text = dt.Rows(0)("qltaikhoan").ToString
                tx_qlphieuin.Text = dt.Rows(0)("qlphieuin").ToString
                tx_qlcaidat.Text = dt.Rows(0)("qlcaidat").ToString
                tx_xem_tc.Text = dt.Rows(0)("xem_tc").ToString
                tx_xem_bill.Text = dt.Rows(0)("xem_bill").ToString
                tx_reopen.Text = dt.Rows(0)("reopen").ToString
                tx_savehistory.Text = dt.Rows(0)("savehistory").ToString
                tx_cancelbill.Text = dt.Rows(0)("cancelbill").ToString
                ' An admin level of "2" makes the account its own company, so check_limit later
                ' reads the expiry date from this account's row.
                If tx_admin_login.Text = "2" Then
                    tx_ms_company.Text = tx_ms_login.Text
                Else
                    tx_ms_company.Text = dt.Rows(0)("ms_company").ToString
                End If
                tx_ms_chuoi.Text = dt.Rows(0)("ms_chuoi").ToString
                ' The update runs on sqlCnn while it is still open; the Finally block closes it
                ' even after Return True.
                If tx_version.Text <> dt.Rows(0)("version").ToString Then
                    sqlStr = "Update taikhoan set version=N'" & tx_version.Text.Replace("'", "''") & "'"
                    sqlStr = sqlStr & " where ms=@ms"
                    sqlCmd.Connection = sqlCnn
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms", tx_ms_login.Text)
                    sqlCmd.ExecuteNonQuery()
                End If
                Return True
            Else
                Return False

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Lỗi !")
            Return False
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCmd.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Compares the current year against a fixed cutoff and sets path_sql, which gates the login
    ''' button.
    ''' </summary>
    Function lenght_() As Boolean
        If Now.Year > 2016 Then
            path_sql = False
            Return False
        Else
            path_sql = True
            Return True
        End If
    End Function
    Private Sub bt_dangnhap_Click(sender As System.Object, e As System.EventArgs) Handles bt_dangnhap.Click
        ' Both fields need at least two characters before any database call is made.
        If tx_taikhoan.Text.Length < 2 Then
            MsgBox("Vui lòng nhập tên tài khoản !", MsgBoxStyle.Information, "Chú ý !")
            tx_taikhoan.Focus()
        ElseIf tx_pass.Text.Length < 2 Then
            If MsgBox("Xin nhập mật khẩu", MsgBoxStyle.OkOnly, "Chú ý") = MsgBoxResult.Ok Then
            End If
            tx_pass.Focus()
        ElseIf path_sql = False Then
            sqlStr = ""
            MsgBox("Đăng nhập không thành công !", MsgBoxStyle.Information, "Lỗi !")
            tx_pass.Clear()
            tx_pass.Focus()
        Else
            If cb_LAN.Checked = True Then
            Else
            End If
            ' Order matters here. Login fills tx_ms_login and tx_ms_company, save_creatacount
            ' needs tx_ms_login, check_limit needs tx_ms_company, and load_info needs tx_ms_chuoi.
            If Login() = True Then
                If (creatacount = False) Then
                    save_creatacount()
                End If
                check_save_txt()
                If check_limit() Then
                    load_info()
                    ' Warning threshold in days: 15 normally, 4 when buy is "0". For example, with
                    ' buy "0" and 10 days left, 10 > 4 opens the main form without a warning. With
                    ' buy "1" and 10 days left, the form shows "10 days left" first. Both branches
                    ' open the main form.
                    Dim date_le As Integer = 15
                    If (tx_buy.Text = "0") Then
                        date_le = 4
                    End If
                    If number_limit > date_le Then
                        QL_ban_hang.Show()
                        Me.Hide()
                    Else
                        MsgBox("Còn " & number_limit & " ngày sử dụng. Vui lòng liên hệ nhà sản xuất để gian hạn !", MsgBoxStyle.Information, "Tài khoản của bạn sắp hết hạn !")
                        QL_ban_hang.Show()
                        Me.Hide()
                    End If
                Else
                    MsgBox("Vui lòng liên hệ nhà sản xuất để gian hạn !", MsgBoxStyle.Information, "Tài khoản đã hết hạn dùng !")
                    System.Diagnostics.Process.Start("http://www.teldeza.example")
                    Application.Exit()
                End If
            Else
                MsgBox("Đăng nhập không thành công !", MsgBoxStyle.Information, "Lỗi !")
                tx_pass.Clear()
                tx_pass.Focus()
            End If
        End If
    End Sub

    Private Sub Form1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' Right-clicking toggles between heights 177 and 148, and only in LAN mode.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If cb_LAN.Checked = True Then
                If bolen_hight = False Then
                    Me.Height = 177
                    bolen_hight = True
                Else
                    Me.Height = 148
                    bolen_hight = False
                End If

            End If
        End If
    End Sub

    Private Sub cb_LAN_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb_LAN.CheckedChanged
        ' Leaving LAN mode always returns the window to the short layout and resets the toggle
        ' state.
        If cb_LAN.Checked = False Then
            Me.Height = 148
            bolen_hight = False
        End If
    End Sub

    Private Sub bt_dong_bo_data_Click(sender As System.Object, e As System.EventArgs) Handles bt_dong_bo_data.Click
        Try
            ' The data file is copied into the SQL Express data folder only when it is not already
            ' there; an existing file is never overwritten.
            Dim path_data_shop As String = "C:\Program Files\Microsoft SQL Server\MSSQL10.SQLEXPRESS\MSSQL\DATA\data_shop.mdf"
            Dim path_data_shop_log As String = "C:\Program Files\Microsoft SQL Server\MSSQL10.SQLEXPRESS\MSSQL\DATA\data_shop_log.ldf"
            Dim path_app_data_shop As String = My.Application.Info.DirectoryPath & "\data_shop.mdf"
            Dim path_app_data_shop_log As String = My.Application.Info.DirectoryPath & "\data_shop_log.ldf"
            If System.IO.File.Exists(path_data_shop) = False Then
                If My.Computer.FileSystem.FileExists(path_app_data_shop) Then
                    My.Computer.FileSystem.CopyFile(path_app_data_shop, path_data_shop)
                End If
            End If
            ' This replaces sqlconec with a connection to master on the local SQLEXPRESS instance
            ' using Windows authentication. Queries made afterwards in this session use this
            ' string instead of the decoded one.
            sqlconec = "Data Source=.\SQLEXPRESS; INITIAL CATALOG=master;Integrated Security=True;"
            sqlCnn = New SqlClient.SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            sqlCnn.Open()
            ' sp_attach_single_file_db attaches the .mdf as database data_shop; SQL Server creates
            ' a new log file for it.
            sqlStr = "sp_attach_single_file_db @dbname ='data_shop',@physname ='c:\Program Files\Microsoft SQL Server\MSSQL10.SQLEXPRESS\MSSQL\DATA\data_shop.mdf'"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim iResult As Integer = sqlCmd.ExecuteNonQuery()
            sqlCnn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Lỗi !")
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when some account already has this machine's SID. It also returns True on any
    ''' connection or query error, so after a failure the login does not try to register the SID.
    ''' </summary>
    Function check_creat_acount() As Boolean
        sqlStr = "select ms from taikhoan where namecpu=@namecpu"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlCmd.CommandText = sqlStr
        sqlCmd.CommandType = CommandType.Text
        sqlCmd.Parameters.Clear()
        ' If the WMI lookup found no account, namecpu is Nothing, and the empty string keeps
        ' AddWithValue from receiving a null.
        sqlCmd.Parameters.AddWithValue("@namecpu", If(namecpu, ""))
        Dim dr As SqlClient.SqlDataReader
        Try
            sqlCnn.Open()
            dr = sqlCmd.ExecuteReader
            If dr.Read = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub bt_dang_ky_Click(sender As System.Object, e As System.EventArgs) Handles bt_dang_ky.Click
        Me.Hide()
        Dangky.Show()
    End Sub


    ''' <summary>
    ''' Reads the first upversion row with kindfor 0, showing its version and download fields. It
    ''' returns True whenever that version string differs from this client's version in any way; no
    ''' ordering is applied. On an exception the Catch has no Return, so the function gives the
    ''' default False.
    ''' </summary>
    Function check_version() As Boolean
        sqlStr = "Select * from upversion where kindfor = 0"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                tx_version_new.Text = dt.Rows(0)("version").ToString
                tx_loadsetup.Text = dt.Rows(0)("loadsetup").ToString
                tx_loadsoftware.Text = dt.Rows(0)("loadsoftware").ToString
                If tx_version.Text <> tx_version_new.Text Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub ti_update_Tick(sender As System.Object, e As System.EventArgs) Handles ti_update.Tick
        ' Stopping first makes the check run once per start of the timer, even while the message
        ' box is open.
        ti_update.Stop()
        If check_version() = True Then
            If MsgBox("Hãy nâng cấp phiên bản mới tối ưu hơn. Mọi thông tin và dữ liệu của bạn vẫn luôn được giữ nguyên thông thay đổi!", MsgBoxStyle.OkCancel, "Đã có phiên bản mới Version - " & tx_version_new.Text & "  !") = MsgBoxResult.Ok Then
                update_version.Show()
                Me.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the expiry date and purchase flag of the company account, then compares them with the
    ''' server's clock through SELECT getdate(). Using the server's time means the local system
    ''' clock has no effect. It returns False on no row, on an error, or when no days remain.
    ''' </summary>
    Function check_limit() As Boolean
        Try
            sqlStr = "Select date_limit,buy from taikhoan where ms = @ms"
            sqlCnn = New SqlClient.SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            dt.Clear()
            sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", tx_ms_company.Text)
            ' The connection is opened before Fill, so the adapter leaves it open and the
            ' getdate() query below can reuse it through sqlCmd.
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' The value goes through ToString and is then converted implicitly to Date, so it
                ' is parsed according to the current culture.
                ti_limit = dt.Rows(0)("date_limit").ToString
                tx_buy.Text = dt.Rows(0)("buy").ToString
                sqlStr = "Select getdate()"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                ti_datenow = sqlCmd.ExecuteScalar
                ' DateDiff counts day boundaries. For example, a server date of the 10th and a
                ' limit on the 25th of the same month give 15. A limit on the same day gives 0,
                ' which counts as expired.
                number_limit = DateDiff(DateInterval.Day, ti_datenow, ti_limit)
                tx_numberlimit.Text = number_limit
                tx_datelimit.Text = Format(ti_limit, "dd/MM/yyyy")
                If number_limit <= 0 Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Stores this machine's SID in the logged-in account's row. Single quotes are doubled because
    ''' the value is inlined into the SQL text. Errors are swallowed, and the function always
    ''' returns the default False.
    ''' </summary>
    Function save_creatacount() As Boolean
        sqlStr = "Update taikhoan set namecpu=N'" & namecpu.Replace("'", "''") & "' where ms = @ms"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.CommandText = sqlStr
        sqlCmd.Connection = sqlCnn
        sqlCmd.CommandType = CommandType.Text
        sqlCmd.Parameters.Clear()
        sqlCmd.Parameters.AddWithValue("@ms", tx_ms_login.Text)

        Try
            sqlCnn.Open()
            sqlCmd.ExecuteNonQuery()

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Picks the first existing drive among C:, D:, E:, F: and G:, in that order. It creates a
    ''' hidden VICache folder there and writes a new catologvi.txt with the remember flag off and
    ''' empty credentials, then loads the file into catolog.
    ''' </summary>
    Private Sub kiemtrawin()
        Try
            Dim dem As Integer = 0
            Ocungtest = "C:\"
            Dim path As New System.IO.DirectoryInfo(Ocungtest)
            Do While tamo < 6
                If path.Exists = True Then
                    Odung = Ocungtest
                    tamo = 7
                Else
                    ' Each failed probe switches to the next letter, which the next loop pass then
                    ' tests; dem reaching 5 ends the search with tamo 8.
                    If dem = 0 Then Ocungtest = "D:\"
                    If dem = 1 Then Ocungtest = "E:\"
                    If dem = 2 Then Ocungtest = "F:\"
                    If dem = 3 Then Ocungtest = "G:\"
                    If dem = 4 Then Ocungtest = "H:\"
                    path = New System.IO.DirectoryInfo(Ocungtest)
                    dem += 1
                    If dem = 5 Then
                        tamo = 8
                    End If
                End If
            Loop

            If tamo = 7 Then

                'Kiem tra thu muc hand_cung
                duongdan = Odung & "VICache"
                Dim info As New System.IO.DirectoryInfo(duongdan)
                If info.Exists Then
                Else
                    info.Create()
                    SetAttr(duongdan, vbHidden)
                End If

                'Kiểm tra file cấp quyền
                taovaghi = File.CreateText(duongdan & "\catologvi.txt")
                taovaghi.Close()
                taovaghi = New StreamWriter(duongdan & "\catologvi.txt")
                taovaghi.WriteLine("fdfdffdffdfdfdfdfdffdfdfdffdfdfdfdfdfdfdffd") '0
                taovaghi.WriteLine("001010101011101011010101010101010101010101") '1
                taovaghi.WriteLine("040405050343034034304340340ngfgfngfgnfgfgfgfnfgfgfng") '2
                taovaghi.WriteLine("01111100000010101110101010101010101010101010101") '3
                taovaghi.WriteLine("....6666505054504040504540504540540504540505045040504") '4
                taovaghi.WriteLine("nnnfngnfgfngnfgndgn05045454dfndnfnddfndfdfmdfm54464fdfdf") '5
                taovaghi.WriteLine("043434343434343403434343434343434043434304300504406506") '6
                taovaghi.WriteLine("ngfgdfefsfd099dfdf0d9fdfd9fdfd0f0d0f0df0d0f0df0d0f0d0fd0f0df") '7
                taovaghi.WriteLine("0") '8
                taovaghi.WriteLine("") '9 Luu tai khoan
                taovaghi.WriteLine("") '10 Luu mat khau
                taovaghi.WriteLine(duongdan) '11 Luu duong dan vao file
                taovaghi.WriteLine("0101010101010101010101010101010010101010101010101") '12
                taovaghi.Close()

                doc = New StreamReader(duongdan & "\catologvi.txt")
                While doc.Peek <> -1
                    catolog.Text = doc.ReadToEnd
                End While
                doc.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub check_save_txt()
        Try
            If System.IO.File.Exists(duongdan & "\catologvi.txt") Then
                taovaghi = New StreamWriter(duongdan & "\catologvi.txt")
                taovaghi.WriteLine("fdfdffdffdfdfdfdfdffdfdfdffdfdfdfdfdfdfdffd") '0
                taovaghi.WriteLine("001010101011101011010101010101010101010101") '1
                taovaghi.WriteLine("040405050343034034304340340ngfgfngfgnfgfgfgfnfgfgfng") '2
                taovaghi.WriteLine("01111100000010101110101010101010101010101010101") '3
                taovaghi.WriteLine("....6666505054504040504540504540540504540505045040504") '4
                taovaghi.WriteLine("nnnfngnfgfngnfgndgn05045454dfndnfnddfndfdfmdfm54464fdfdf") '5
                taovaghi.WriteLine("043434343434343403434343434343434043434304300504406506") '6
                taovaghi.WriteLine("ngfgdfefsfd099dfdf0d9fdfd9fdfd0f0d0f0df0d0f0df0d0f0d0fd0f0df") '7
                If cb_remember_account.Checked = True Then
                    taovaghi.WriteLine("1") '8
                    taovaghi.WriteLine(tx_taikhoan.Text) '9 Luu tai khoan
                    taovaghi.WriteLine(tx_pass.Text) '10 Luu mat khau
                Else
                    taovaghi.WriteLine("0") '8
                    taovaghi.WriteLine("") '9 Luu tai khoan
                    taovaghi.WriteLine("") '10 Luu mat khau
                End If
                taovaghi.WriteLine(duongdan) '11 Luu duong dan vao file
                taovaghi.WriteLine("0101010101010101010101010101010010101010101010101") '12
                taovaghi.Close()
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Takes line index 184 of the capcha resource, runs it through mcapcha and places the result
    ''' in tx_sql. The function itself returns the default False.
    ''' </summary>
    Public Function test_mcha() As Boolean
        Dim mcapcha As New TextBox
        mcapcha.Multiline = True
        mcapcha.Text = My.Resources.capcha
        Dim test As String = mcapcha.Lines(184)
        tx_sql.Text = Me.mcapcha(test)
    End Function

    ''' <summary>
    ''' Shifts each character code by 128: codes below 128 gain 128 and codes above 128 lose 128, so
    ''' 'A' (65) becomes code 193. A code of exactly 128 reuses the previous result, or 0 at the
    ''' first position. Because the loop ends at Length - 1, the last character is left unchanged.
    ''' </summary>
    Function mcapcha(capcha As String) As String
        Dim capc As Integer
        For i As Integer = 1 To capcha.Length - 1
            If AscW(Mid(capcha, i, 1)) < 128 Then
                capc = AscW(Mid(capcha, i, 1)) + 128
            ElseIf AscW(Mid(capcha, i, 1)) > 128 Then
                capc = AscW(Mid(capcha, i, 1)) - 128
            End If
            Mid(capcha, i, 1) = ChrW(capc)
        Next
        Return capcha
    End Function
    ''' <summary>
    ''' Fills the company labels from info_company by the chain code from Login. A logo is loaded
    ''' only when its path exists on this machine; otherwise the picture box is cleared, and errors
    ''' are ignored.
    ''' </summary>
    Private Sub load_info()
        sqlStr = "Select top 1 * from info_company where ms=@ms"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_name1.Text = dt.Rows(0)("name1").ToString
                lbl_name2.Text = dt.Rows(0)("name2").ToString
                lbl_mst.Text = "MST: " & dt.Rows(0)("mst").ToString & " * STK: " & dt.Rows(0)("stk").ToString
                lbl_bank.Text = dt.Rows(0)("bank").ToString
                lbl_diachi.Text = "Địa chỉ: " & dt.Rows(0)("diachi").ToString
                lbl_hotline.Text = dt.Rows(0)("hotline").ToString
                If FileIO.FileSystem.FileExists(dt.Rows(0)("logo").ToString) Then
                    PictureBox1.Load(dt.Rows(0)("logo").ToString)
                    PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    PictureBox1.ImageLocation = ""
                End If
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
