''' <summary>Menu Cài đặt, the accounts, the end of a shift and the help menu.</summary>
Public Class SettingsTests
    Private Shared Function Company(program As ProgramUnderTest) As String
        Return program.Get(Function() Forms.Form1.tx_ms_company.Text)
    End Function

    Private Shared Function Shop() As ProgramUnderTest
        Dim program As ProgramUnderTest = LoggedIn()
        DeclareRooms(program, {{0, 0}, {12, 0}, {18, 0}, {22, 0}, {23, 59}}, {60000, 60000, 60000, 60000})
        AddItem(program, "Bia Sài Gòn", 20000, 100)
        Return program
    End Function

    <Fact>
    Public Sub TheChainInfoAndLogoShowOnTheLoginWindowAndTheBillAndAChainIsAddedWithinTheQuota()
        Using program As ProgramUnderTest = Shop()
            Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
            Using image As New Bitmap(40, 40), canvas As Graphics = Graphics.FromImage(image)
                canvas.Clear(Color.Red)
                image.Save(logo, Imaging.ImageFormat.Png)
            End Using
            Execute("update taikhoan set number_chuoi=2 where ms=@p0", Company(program))
            program.FileToChoose = logo
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_thong_tin_cong_ty.PerformClick()
                            Dim form As Info_company = Forms.Info_company
                            Assert.Equal("Được tạo thêm 1 chuỗi !", form.lbl_alert_number.Text)
                            form.tx_name_1.Text = "Karaoke Hoa Sen"
                            form.tx_mst.Text = "0401234567"
                            form.tx_bank.Text = "Vietcombank"
                            form.tx_diachi.Text = "45 Lê Duẩn"
                            form.tx_hotline.Text = "0236 3888 999"
                            Press(form.bt_change_logo)
                            Press(form.bt_changeinfo)
                            Assert.Equal("Karaoke Hoa Sen", Forms.Form1.lbl_name1.Text)
                            Assert.Equal("45 Lê Duẩn", Forms.Form1.lbl_diachi.Text)
                            Assert.Equal(logo, Forms.Form1.PictureBox1.ImageLocation)
                            ' A second chain, made from the fields as they stand.
                            form.tx_name_1.Text = "Karaoke Hoa Sen 2"
                            Press(form.bt_creat_chuoi)
                            Assert.Equal("Đã hết quyền tạo thêm chuỗi !", form.lbl_alert_number.Text)
                            Assert.False(form.bt_creat_chuoi.Enabled)
                            form.Close()
                        End Sub)
            Dim chains As DataTable = Rows("select * from info_company where ms_company=@p0 order by ms", Company(program))
            Assert.Equal(2, chains.Rows.Count)
            Assert.Equal({"Karaoke Hoa Sen", "0401234567", "Vietcombank", "0236 3888 999", logo}, {"name1", "mst", "bank", "hotline", "logo"}.Select(Function(c) CStr(chains.Rows(0)(c))))
            Dim second As Object = chains.Rows(1)("ms")
            Assert.Equal("Karaoke Hoa Sen 2", chains.Rows(1)("name1"))
            Assert.Equal(1, Rows("select * from limit_alert where ms_chuoi=@p0", second).Rows.Count)
            Assert.Equal(1, Rows("select * from set_print where ms_chuoi=@p0", second).Rows.Count)
            ' The provisional bill carries the new name and the logo.
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_ban_01)
                            Press(Forms.QL_ban_hang.bt_batdau)
                            ClickRow(Forms.QL_ban_hang.grv_menu, 0)
                        End Sub)
            Dim pdf As String = PrintedPdf(program, Sub() Press(Forms.QL_ban_hang.bt_tong_tien))
            Assert.Contains("Karaoke Hoa Sen", Run("pdftotext", """" & pdf & """ -"))
            Assert.Contains("45 Lê Duẩn", Run("pdftotext", """" & pdf & """ -"))
            Assert.Equal(3, Run("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        End Using
    End Sub

    ''' <summary>Fills Person_admin for an account of the given role with the first two rights only, and presses the button.</summary>
    Private Shared Sub FillAccount(form As Person_admin, account As String, role As String)
        form.txt_taikhoan.Text = account
        form.tx_pass.Text = "matkhau"
        form.tx_name.Text = "Nhân viên " & account
        form.cb_admin.SelectedIndex = form.cb_admin.FindStringExact(role)
        form.cb_ql_bh.Checked = True
        form.cb_ql_kh.Checked = True
        For Each box As CheckBox In {form.cb_ql_kho, form.cb_ql_tk, form.cb_ql_pi, form.cb_ql_cd, form.cb_xem_tc, form.cb_xem_bill}
            box.Checked = False
        Next
    End Sub

    <Fact>
    Public Sub StaffAccountsAreMadeWithinTheQuotaAndARepeatedNameIsRefused()
        Using program As ProgramUnderTest = LoggedIn()
            Dim owner As String = program.Get(Function() Forms.Form1.tx_taikhoan.Text)
            Dim first As String = UniqueName("staff")
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_taikhoan_phanquyen.PerformClick()
                            Dim form As Person_admin = Forms.Person_admin
                            ' The owner's account counts in the number of accounts.
                            Assert.Equal("Được tạo thêm 2 thành viên !", form.lbl_thongbao.Text)
                            FillAccount(form, first, "Nhân viên")
                            Press(form.bt_create)
                            FillAccount(form, owner, "Quản lý")
                            Press(form.bt_create)
                            FillAccount(form, first & "b", "Admin")
                            Press(form.bt_create)
                            Assert.Equal("Đã hết quyền tạo thêm thành viên !", form.lbl_thongbao.Text)
                            Assert.False(form.bt_create.Enabled)
                            ' The second becomes a manager who may see all bills, then the first is removed.
                            ClickRow(form.grv_account, 1)
                            Assert.Equal(first & "b", form.txt_taikhoan.Text)
                            form.cb_admin.SelectedIndex = form.cb_admin.FindStringExact("Quản lý")
                            form.cb_xem_bill.Checked = True
                            form.tx_name.Text = "Quản lý ca đêm"
                            Press(form.bt_change)
                            ClickRow(form.grv_account, 0)
                            Press(form.bt_remove)
                            Assert.Equal("Được tạo thêm 1 thành viên !", form.lbl_thongbao.Text)
                        End Sub)
            Assert.True(program.Shown("Tên đăng nhập đã đăng ký !"))
            Dim staff As DataTable = Rows("select * from taikhoan where ms_company=@p0 and taikhoan<>@p1 order by ms", Company(program), owner)
            Assert.Equal({first & "b"}, staff.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("taikhoan"))))
            Assert.Equal({4, 1, 1, 0, 0, 0, 0, 0, 1}, {"admin", "qlbanhang", "qlkhachhang", "qlhang", "qltaikhoan", "qlphieuin", "qlcaidat", "xem_tc", "xem_bill"}.Select(Function(c) CInt(staff.Rows(0)(c))))
            Assert.Equal("Quản lý ca đêm", staff.Rows(0)("name"))
        End Using
    End Sub

    <Fact>
    Public Sub AStaffAccountSeesOnlyTheMenusItsRightsAllowAndOnlyItsOwnBillsAndLedger()
        Dim staff As String = UniqueName("staff")
        Dim ownerBill As String
        Using program As ProgramUnderTest = Shop()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_taikhoan_phanquyen.PerformClick()
                            FillAccount(Forms.Person_admin, staff, "Nhân viên")
                            Press(Forms.Person_admin.bt_create)
                            Forms.Person_admin.Close()
                            Press(Forms.QL_ban_hang.bt_ban_01)
                            Press(Forms.QL_ban_hang.bt_batdau)
                            ClickRow(Forms.QL_ban_hang.grv_menu, 0)
                            Press(Forms.QL_ban_hang.bt_ketthuc)
                            Forms.QL_ban_hang.mm_pt.PerformClick()
                            Forms.pr_phieu_thu.tx_name.Text = "Chủ"
                            Forms.pr_phieu_thu.tx_tien.Text = "700000"
                            Press(Forms.pr_phieu_thu.bt_save_close)
                        End Sub)
            ownerBill = program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
        End Using
        Using program As New ProgramUnderTest()
            program.Run(Sub()
                            Forms.Form1.tx_taikhoan.Text = staff
                            Forms.Form1.tx_pass.Text = "matkhau"
                            Forms.Form1.bt_dangnhap.PerformClick()
                        End Sub)
            program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Assert.Equal({True, True, False, False, False, False}, {main.mm_creat_bill, main.mm_ql_kh, main.mm_ql_hang, main.mm_taikhoan_phanquyen, main.mm_phieu_in, main.mm_caidat}.Select(Function(m) m.Enabled))
                            Press(main.bt_ban_02)
                            Press(main.bt_batdau)
                            ClickRow(main.grv_menu, 0)
                            Press(main.bt_ketthuc)
                            main.mm_tim_bill.PerformClick()
                            Dim form As Search_bill = Forms.Search_bill
                            form.cb_date.Checked = True
                            form.pi_1.Value = DateTime.Today
                            form.pi_2.Value = DateTime.Today
                            form.cb_gio1.SelectedIndex = 0
                            form.cb_gio2.SelectedIndex = 23
                            Press(form.bt_tim)
                        End Sub)
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_bill_search.Enabled)
            Dim bills As List(Of String) = program.Get(Function() Forms.QL_ban_hang.grv_bill.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList())
            Assert.Equal({program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)}, bills.Where(Function(b) b <> ""))
            Assert.DoesNotContain(ownerBill, bills)
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_search_thuchi.PerformClick()
                            Forms.Search_thuchi.cb_date.Checked = True
                            Forms.Search_thuchi.pi_1.Value = DateTime.Today
                            Forms.Search_thuchi.pi_2.Value = DateTime.Today
                            Press(Forms.Search_thuchi.bt_tim)
                        End Sub)
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_thuchi_search.Enabled)
            Assert.Equal(0, program.Get(Function() Forms.QL_ban_hang.gr_thuchi.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(5).Value) <> "")))
        End Using
    End Sub
End Class
