Public Class AccountTests
    <Fact>
    Public Sub RegisteringMakesAnAdminAccountWithItsKaraokeAndFillsTheLogin()
        Using program As New ProgramUnderTest()
            Dim account As String = Register(program)
            Assert.True(program.Shown("Tạo tài khoản thành công"))
            program.Run(Sub()
                            Assert.True(Forms.Form1.Visible)
                            Assert.Equal(account, Forms.Form1.tx_taikhoan.Text)
                            Assert.Equal("secret1", Forms.Form1.tx_pass.Text)
                        End Sub)
            ' Indexing Rows(0) makes the test throw if registration wrote no row for the name.
            Dim row As DataRow = Rows("select * from taikhoan where taikhoan=@p0", account).Rows(0)
            Assert.Equal(2, row("admin"))
            ' The owner account's own ms is its ms_company, so the company rows below are keyed by
            ' that ms together with ms_chuoi.
            Assert.Equal(row("ms"), row("ms_company"))
            Dim chain As Object = row("ms_chuoi")
            ' Here the argument order differs from the lines below: info_company holds the chain
            ' in ms and the account's ms in ms_company.
            Assert.Equal("Karaoke " & account, Scalar("select name1 from info_company where ms=@p0 and ms_company=@p1", chain, row("ms")))
            Assert.Equal(1, Rows("select * from limit_alert where ms_company=@p0 and ms_chuoi=@p1", row("ms"), chain).Rows.Count)
            Assert.Equal("VIP0", Scalar("select ma from vip where ms_company=@p0 and ms_chuoi=@p1", row("ms"), chain))
            Assert.Equal(1, Rows("select * from set_print where ms_company=@p0 and ms_chuoi=@p1", row("ms"), chain).Rows.Count)
            ' CInt rounds TotalDays to the nearest whole day, so a span of 8 days plus a few hours
            ' still counts as 8.
            Assert.Equal(8, CInt((CDate(row("date_limit")) - CDate(row("date_star"))).TotalDays))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrationRefusesShortNamesDifferentPasswordsAndNamesAlreadyRegistered()
        Using program As New ProgramUnderTest()
            Dim account As String = Register(program)
            ' Each action breaks exactly one field of an otherwise valid form and pairs by index
            ' with expected. The last two both hit the duplicate check: one reuses the registered
            ' login, the other the "Karaoke " & account name that registration gave its company.
            Dim tries As New List(Of Action(Of Dangky)) From {
                Sub(f) f.txt_taikhoan.Text = "abc",
                Sub(f) f.txt_pass2.Text = "other12",
                Sub(f) f.txt_taikhoan.Text = account,
                Sub(f) f.txt_company.Text = "Karaoke " & account}
            Dim expected() As String = {"Tên tài khoản đăng nhập quá ngắn", "Xác nhận password không đúng", "Tên đăng nhập / Tên Karaoke đã đăng ký", "Tên đăng nhập / Tên Karaoke đã đăng ký"}
            For i As Integer = 0 To tries.Count - 1
                Dim change As Action(Of Dangky) = tries(i)
                ' Clearing Messages first means Shown can only match the message from this try.
                program.Messages.Clear()
                program.Run(Sub()
                                Forms.Form1.bt_dang_ky.PerformClick()
                                Dim form As Dangky = Forms.Dangky
                                form.txt_taikhoan.Text = UniqueName("other")
                                form.txt_ten.Text = "Người khác"
                                form.txt_company.Text = UniqueName("Quán ")
                                form.txt_cellphone.Text = "0907654321"
                                form.txt_email.Text = "other@example.com"
                                form.txt_pass1.Text = "secret2"
                                form.txt_pass2.Text = "secret2"
                                change(form)
                                form.bt_accep.PerformClick()
                                ' A refused registration keeps the dialog open; cancelling it lets
                                ' the next try open a fresh one.
                                Assert.True(form.Visible)
                                form.bt_cancel.PerformClick()
                            End Sub)
                Assert.True(program.Shown(expected(i)), String.Join(" | ", program.Messages))
            Next
            ' A sign typed into the name is refused; letters typed on into that message box leave it to its OK.
            program.TypedInMessageBox = "iI"
            program.Run(Sub()
                            Forms.Form1.bt_dang_ky.PerformClick()
                            ' The text is typed key by key, so the hyphen is rejected as it
                            ' arrives and only "ab" remains.
                            TypeText(Forms.Dangky.txt_taikhoan, "ab-")
                            Assert.Equal("ab", Forms.Dangky.txt_taikhoan.Text)
                            Forms.Dangky.bt_cancel.PerformClick()
                        End Sub)
            Assert.True(program.Shown("Chỉ được nhập chữ và số !"))
            ' Still one row for the name: none of the refused tries wrote a second one.
            Assert.Equal(1, Rows("select * from taikhoan where taikhoan=@p0", account).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndTheRightOneOpensTheMainWindow()
        Using program As New ProgramUnderTest()
            Dim account As String = Register(program)
            program.Run(Sub()
                            Forms.Form1.tx_pass.Text = "wrong12"
                            Forms.Form1.bt_dangnhap.PerformClick()
                        End Sub)
            Assert.True(program.Shown("Đăng nhập không thành công"))
            program.Run(Sub()
                            Assert.False(Forms.QL_ban_hang.Visible)
                            Forms.Form1.tx_pass.Text = "secret1"
                            Forms.Form1.bt_dangnhap.PerformClick()
                        End Sub)
            ' The main window is polled for rather than asserted inside the same Run.
            program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            program.Run(Sub()
                            Assert.False(Forms.Form1.Visible)
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Assert.Equal("Chủ " & account, main.lbl_nguoi_quan_ly.Text)
                            ' These are the values shown for an account that has just been
                            ' registered.
                            Assert.Equal("0 - 0", main.lbl_gio_batdau.Text)
                            Assert.True(main.mm_caidat.Enabled)
                            Assert.Equal("7", Forms.Form1.tx_numberlimit.Text)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub GhiNhoKeepsTheLoginForTheNextStartWhileItIsTicked()
        ' Windows' drive C:, as stubs/start-program makes it in the program's folder.
        IO.Directory.CreateDirectory("C:\")
        ' The first program logs in with the box ticked, so the login is stored for the next
        ' start.
        Try
            Dim account As String
            Using program As New ProgramUnderTest()
                account = Register(program)
                program.Run(Sub()
                                Forms.Form1.cb_remember_account.Checked = True
                                Forms.Form1.bt_dangnhap.PerformClick()
                            End Sub)
                program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            End Using
            ' The ticked pass finds the stored login, unticks the box and logs in again. That
            ' login stores the unticked state, so the False pass opens with empty fields and an
            ' unticked box.
            For Each ticked As Boolean In {True, False}
                Using program As New ProgramUnderTest()
                    program.Run(Sub()
                                    Assert.Equal(If(ticked, account, ""), Forms.Form1.tx_taikhoan.Text)
                                    Assert.Equal(If(ticked, "secret1", ""), Forms.Form1.tx_pass.Text)
                                    Assert.Equal(ticked, Forms.Form1.cb_remember_account.Checked)
                                    Forms.Form1.cb_remember_account.Checked = False
                                    If ticked Then Forms.Form1.bt_dangnhap.PerformClick()
                                End Sub)
                    If ticked Then program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
                End Using
            Next
        Finally
            ' On Linux these are three names in the working folder.
            IO.Directory.Delete("C:\")
            IO.Directory.Delete("C:\VICache")
            IO.File.Delete("C:\VICache\catologvi.txt")
        End Try
    End Sub

    <Fact>
    Public Sub ExitOnTheLoginWindowEndsTheProgram()
        ' There is no Using here, because the exit button itself ends the program and Ends reports
        ' whether it did.
        Dim program As New ProgramUnderTest()
        program.Run(Sub() Forms.Form1.bt_thoat.PerformClick())
        Assert.True(program.Ends())
    End Sub
End Class
