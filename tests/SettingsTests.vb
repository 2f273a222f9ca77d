''' <summary>Menu Cài đặt, the accounts, the end of a shift and the help menu.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' Shop builds on WithRooms, which gives 60 rooms of one type charged 60,000 an hour in every
    ''' band, and adds beer at 20,000 with 100 in stock as the only menu item. The tests below that
    ''' click row 0 of grv_menu therefore always add one beer.
    ''' </summary>
    Private Shared Function Shop() As ProgramUnderTest
        Dim program As ProgramUnderTest = WithRooms()
        AddItem(program, "Bia Sài Gòn", 20000, 100)
        Return program
    End Function

    ''' <summary>Phiếu in > Phiếu thu: a receipt voucher saved into the ledger.</summary>
    Private Shared Sub Receipt(program As ProgramUnderTest, name As String, amount As Double)
        ' Opens the receipt voucher from the main window's menu, fills the payer and the amount,
        ' then saves and closes. The shift-closing test expects this amount as the opening balance
        ' that the ledger's remaining total starts from.
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_pt.PerformClick()
                        Forms.pr_phieu_thu.tx_name.Text = name
                        Forms.pr_phieu_thu.tx_tien.Text = amount.ToString()
                        Press(Forms.pr_phieu_thu.bt_save_close)
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheChainInfoAndLogoShowOnTheLoginWindowAndTheBillAndAChainIsAddedWithinTheQuota()
        Using program As ProgramUnderTest = Shop()
            ' A GUID name in the temp folder keeps runs apart. The plain red 40x40 PNG is the one
            ' picture later expected in the printed bill.
            Dim logo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
            Using image As New Bitmap(40, 40), canvas As Graphics = Graphics.FromImage(image)
                canvas.Clear(Color.Red)
                image.Save(logo, Imaging.ImageFormat.Png)
            End Using
            ' With number_chuoi set to 2 and the account already owning one chain, the form must
            ' report that one more chain may be created. After one creation it must report that
            ' none are left.
            Execute("update taikhoan set number_chuoi=2 where ms=@p0", Company(program))
            ' FileToChoose is the path the program's file dialog returns when bt_change_logo is
            ' pressed. The logo asserted on the login window and stored in info_company is
            ' therefore exactly this temp path.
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
                            ' These checks run right after bt_changeinfo, inside the same UI call.
                            ' They show that the new name, address and logo reach the login
                            ' window, which is already open, and not only the database.
                            Assert.Equal("Karaoke Hoa Sen", Forms.Form1.lbl_name1.Text)
                            Assert.Equal("45 Lê Duẩn", Forms.Form1.lbl_diachi.Text)
                            Assert.Equal(logo, Forms.Form1.PictureBox1.ImageLocation)
                            ' A second chain, made from the fields as they stand.
                            form.tx_name_1.Text = "Karaoke Hoa Sen 2"
                            ' bt_creat_chuoi builds the new chain from the fields as they stand
                            ' after the change. The second chain should therefore differ only by
                            ' the name typed here, and creating it uses up the quota of 2.
                            Press(form.bt_creat_chuoi)
                            Assert.Equal("Đã hết quyền tạo thêm chuỗi !", form.lbl_alert_number.Text)
                            Assert.False(form.bt_creat_chuoi.Enabled)
                            form.Close()
                        End Sub)
            ' Ordering by ms puts the original, now edited, chain in row 0 and the chain just
            ' created in row 1. The assertions below rely on ms growing with creation.
            Dim chains As DataTable = Rows("select * from info_company where ms_company=@p0 order by ms", Company(program))
            Assert.Equal(2, chains.Rows.Count)
            ' The expected strings pair up with the column names in the same order. The logo
            ' column holds the full temp path chosen through the file dialog.
            Assert.Equal({"Karaoke Hoa Sen", "0401234567", "Vietcombank", "0236 3888 999", logo}, {"name1", "mst", "bank", "hotline", "logo"}.Select(Function(c) CStr(chains.Rows(0)(c))))
            Dim second As Object = chains.Rows(1)("ms")
            Assert.Equal("Karaoke Hoa Sen 2", chains.Rows(1)("name1"))
            ' Creating a chain must also create exactly one limit_alert row and one set_print row
            ' keyed by the new chain's ms.
            Assert.Equal(1, Rows("select * from limit_alert where ms_chuoi=@p0", second).Rows.Count)
            Assert.Equal(1, Rows("select * from set_print where ms_chuoi=@p0", second).Rows.Count)
            ' The provisional bill carries the new name and the logo.
            program.Run(Sub()
                            ' Room 1 is opened, its session started and one beer added, so the
                            ' provisional bill has a line to print.
                            Press(Forms.QL_ban_hang.bt_ban_01)
                            Press(Forms.QL_ban_hang.bt_batdau)
                            ClickRow(Forms.QL_ban_hang.grv_menu, 0)
                        End Sub)
            ' PrintedPdf returns the PDF that pressing bt_tong_tien prints. pdftotext with "-" as
            ' its output writes the text to standard output, which Run returns for the Contains
            ' checks.
            Dim pdf As String = PrintedPdf(program, Sub() Press(Forms.QL_ban_hang.bt_tong_tien))
            Assert.Contains("Karaoke Hoa Sen", Run("pdftotext", """" & pdf & """ -"))
            Assert.Contains("45 Lê Duẩn", Run("pdftotext", """" & pdf & """ -"))
            ' pdfimages -list prints two header lines, then one line per image. Three non-empty
            ' lines therefore mean the bill holds exactly one image, the logo.
            Assert.Equal(3, Run("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        End Using
    End Sub

    ''' <summary>Fills Person_admin for an account of the given role with the first two rights only, and presses the button.</summary>
    Private Shared Sub FillAccount(form As Person_admin, account As String, role As String)
        ' Every account gets the same password. The display name is derived from the login name,
        ' so each call is self-contained.
        form.txt_taikhoan.Text = account
        form.tx_pass.Text = "matkhau"
        form.tx_name.Text = "Nhân viên " & account
        ' FindStringExact returns -1 when the role is not in the list, which leaves no role
        ' selected.
        form.cb_admin.SelectedIndex = form.cb_admin.FindStringExact(role)
        form.cb_ql_bh.Checked = True
        form.cb_ql_kh.Checked = True
        ' The six remaining rights are unticked explicitly so that each account made here has only
        ' the first two rights, whatever the boxes showed before. The database check expects zeros
        ' for them.
        For Each box As CheckBox In {form.cb_ql_kho, form.cb_ql_tk, form.cb_ql_pi, form.cb_ql_cd, form.cb_xem_tc, form.cb_xem_bill}
            box.Checked = False
        Next
    End Sub

    <Fact>
    Public Sub StaffAccountsAreMadeWithinTheQuotaAndARepeatedNameIsRefused()
        Using program As ProgramUnderTest = LoggedIn()
            ' program.Get reads the owner's login name on the UI thread. It is reused below as a
            ' name that must be refused.
            Dim owner As String = program.Get(Function() Forms.Form1.tx_taikhoan.Text)
            Dim first As String = UniqueName("staff")
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_taikhoan_phanquyen.PerformClick()
                            Dim form As Person_admin = Forms.Person_admin
                            ' The owner's account counts in the number of accounts.
                            Assert.Equal("Được tạo thêm 2 thành viên !", form.lbl_thongbao.Text)
                            FillAccount(form, first, "Nhân viên")
                            Press(form.bt_create)
                            ' Reusing the owner's login name must be refused with the message
                            ' asserted after the Run block. The refusal does not use up a place in
                            ' the quota.
                            FillAccount(form, owner, "Quản lý")
                            Press(form.bt_create)
                            ' Only two staff accounts are made: the first, and this one, picked as
                            ' Admin. After them the label must say no more members may be created,
                            ' and the create button must be disabled.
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
                            ' bt_change stores the new role, the ticked xem_bill right and the new
                            ' name for the selected account. The first two rights stay as
                            ' FillAccount set them.
                            Press(form.bt_change)
                            ClickRow(form.grv_account, 0)
                            ' Removing the first account frees a place, so the label goes back to
                            ' one more member allowed.
                            Press(form.bt_remove)
                            Assert.Equal("Được tạo thêm 1 thành viên !", form.lbl_thongbao.Text)
                        End Sub)
            Assert.True(program.Shown("Tên đăng nhập đã đăng ký !"))
            ' The owner is excluded, so only the surviving staff account should remain. The first
            ' account must be gone from the table, not just hidden.
            Dim staff As DataTable = Rows("select * from taikhoan where ms_company=@p0 and taikhoan<>@p1 order by ms", Company(program), owner)
            Assert.Equal({first & "b"}, staff.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("taikhoan"))))
            ' Values pair up with the column names: admin 4 is what the change to the manager role
            ' stored, the two sales and customer rights are 1, the five unticked rights are 0, and
            ' xem_bill is 1 from the change.
            Assert.Equal({4, 1, 1, 0, 0, 0, 0, 0, 1}, {"admin", "qlbanhang", "qlkhachhang", "qlhang", "qltaikhoan", "qlphieuin", "qlcaidat", "xem_tc", "xem_bill"}.Select(Function(c) CInt(staff.Rows(0)(c))))
            Assert.Equal("Quản lý ca đêm", staff.Rows(0)("name"))
        End Using
    End Sub

    <Fact>
    Public Sub AStaffAccountSeesOnlyTheMenusItsRightsAllowAndOnlyItsOwnBillsAndLedger()
        ' The name is made before either program starts because the second instance logs in with
        ' it.
        Dim staff As String = UniqueName("staff")
        Dim ownerBill As String
        ' The owner creates the staff account, ends a bill on room 1 with one beer and enters a
        ' receipt. These are the records the staff login must not see.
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
                        End Sub)
            ' After the session ends, lbl_ms_ban_chon still holds the key of the bill of the
            ' selected room.
            ownerBill = program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
            Receipt(program, "Chủ", 700000)
        End Using
        ' A fresh instance is used, not LoggedIn, so the login window can be filled with the staff
        ' account's name and password.
        Using program As New ProgramUnderTest()
            program.Run(Sub()
                            Forms.Form1.tx_taikhoan.Text = staff
                            Forms.Form1.tx_pass.Text = "matkhau"
                            Forms.Form1.bt_dangnhap.PerformClick()
                        End Sub)
            program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ' The expected flags follow the rights FillAccount gave. Sales and
                            ' customers are enabled, and the four menus tied to unticked rights
                            ' are disabled.
                            Assert.Equal({True, True, False, False, False, False}, {main.mm_creat_bill, main.mm_ql_kh, main.mm_ql_hang, main.mm_taikhoan_phanquyen, main.mm_phieu_in, main.mm_caidat}.Select(Function(m) m.Enabled))
                            ' The staff member ends a bill of their own on room 2. The bill search
                            ' should return only that bill.
                            Press(main.bt_ban_02)
                            Press(main.bt_batdau)
                            ClickRow(main.grv_menu, 0)
                            Press(main.bt_ketthuc)
                            main.mm_tim_bill.PerformClick()
                            Dim form As Search_bill = Forms.Search_bill
                            form.cb_date.Checked = True
                            ' Today, from hour index 0 to 23, covers the whole day. Both the
                            ' owner's bill and the staff bill fall inside that range, so only
                            ' rights can filter the owner's bill out.
                            form.pi_1.Value = DateTime.Today
                            form.pi_2.Value = DateTime.Today
                            form.cb_gio1.SelectedIndex = 0
                            form.cb_gio2.SelectedIndex = 23
                            Press(form.bt_tim)
                        End Sub)
            ' The search fills grv_bill through the ti_load_bill_search timer. Waiting until the
            ' timer has disabled itself makes sure the grid is complete before reading it.
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_bill_search.Enabled)
            Dim bills As List(Of String) = program.Get(Function() Forms.QL_ban_hang.grv_bill.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList())
            ' Empty first cells, such as the grid's blank row, are dropped. The remaining bill
            ' keys must be exactly the staff member's current bill.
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
            ' Rows with a value in column 5 are ledger entries. None must appear, because the
            ' owner's receipt belongs to another login and the staff entered none.
            Assert.Equal(0, program.Get(Function() Forms.QL_ban_hang.gr_thuchi.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(5).Value) <> "")))
        End Using
    End Sub
    ''' <summary>Selects a room of the main window and returns its hour charge after the session has run an hour.</summary>
    Private Shared Function HourCharge(program As ProgramUnderTest, room As String) As String
        ' Controls.Find with searchAllChildren set finds the room button by name in nested
        ' containers. Single fails the test if the name is missing or repeated.
        Dim button As Button = program.Get(Function() CType(Forms.QL_ban_hang.Controls.Find(room, True).Single(), Button))
        program.Run(Sub()
                        Press(button)
                        Press(Forms.QL_ban_hang.bt_batdau)
                    End Sub)
        ' The session start in bill1 is moved back 60 minutes. Pressing the room again then shows
        ' the charge for exactly one hour, formatted with a thousands separator, e.g. "90,000".
        Execute("update bill1 set batdau=@p0 where ms=@p1", DateTime.Now.AddMinutes(-60), program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text))
        Return program.Get(Function()
                               ' Pressing the room button again reloads the selected room, so
                               ' tx_tien_gio reflects the start time changed in the database.
                               Press(button)
                               Return Forms.QL_ban_hang.tx_tien_gio.Text
                           End Function)
    End Function

    <Fact>
    Public Sub RoomTypesAndRoomsAreChangedAndRemovedAndTheSalesScreenFollows()
        Using program As ProgramUnderTest = Shop()
            program.Run(Sub()
                            ' Row 0, the type made by DeclareRooms, gets all four band prices
                            ' changed to 90,000. bt_recreat then prepares the form for a second
                            ' type, VIP, at 150,000 in every band.
                            Forms.QL_ban_hang.mm_dongia.PerformClick()
                            Dim kinds As Kindphong = Forms.Kindphong
                            ClickRow(kinds.gr_kindphong, 0)
                            For Each price As TextBox In {kinds.tx_gia1, kinds.tx_gia2, kinds.tx_gia3, kinds.tx_gia4}
                                price.Text = "90000"
                            Next
                            Press(kinds.bt_change)
                            Press(kinds.bt_recreat)
                            kinds.tx_namelp.Text = "Phòng VIP"
                            For Each price As TextBox In {kinds.tx_gia1, kinds.tx_gia2, kinds.tx_gia3, kinds.tx_gia4}
                                price.Text = "150000"
                            Next
                            Press(kinds.bt_create)
                            kinds.Close()
                            ' Room 5 renamed and made a VIP room; rooms 10 to 12 too.
                            Forms.QL_ban_hang.mm_khaibaophong.PerformClick()
                            Dim rooms As Phong = Forms.Phong
                            ' Grid row 4 is room 5, since the rooms were declared in order from 1
                            ' to 60.
                            ClickRow(rooms.gr_phong, 4)
                            rooms.tx_phong.Text = "VIP 05"
                            rooms.cb_kindp.SelectedIndex = rooms.cb_kindp.FindStringExact("Phòng VIP")
                            Press(rooms.bt_change)
                            ' The range is given high to low, indexes 11 and 9. The query below
                            ' expects it to cover rooms 10 to 12.
                            rooms.cb_phong1.SelectedIndex = 11
                            rooms.cb_phong_so2.SelectedIndex = 9
                            rooms.cb_kindp2.SelectedIndex = rooms.cb_kindp2.FindStringExact("Phòng VIP")
                            Press(rooms.bt_change2)
                            rooms.Close()
                        End Sub)
            ' Waiting for the main window's room 5 label shows the sales screen has reloaded after
            ' the forms closed.
            program.WaitUntil(Function() Forms.QL_ban_hang.lbl_name_ban_05.Text = "VIP 05")
            Dim vip As Object = Scalar("select ms from kindphong where namelp=@p0 and ms_company=@p1", "Phòng VIP", Company(program))
            ' Ordered by ms, the VIP type must hold the renamed room 5 first, then rooms 10 to 12.
            Assert.Equal({"VIP 05", "Phòng 10", "Phòng 11", "Phòng 12"}, Rows("select namep from phong where kindp=@p0 order by ms", vip).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
            ' All four band prices of each type are equal, so the charge does not depend on the
            ' hour. Room 1 keeps the edited first type at 90,000, and room 5 the VIP type at
            ' 150,000.
            Assert.Equal("90,000", HourCharge(program, "bt_ban_01"))
            Assert.Equal("150,000", HourCharge(program, "bt_ban_05"))
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_dongia.PerformClick()
                            ' Row 1 of the type grid is the VIP type created above, and removing
                            ' it deletes its kindphong row.
                            ClickRow(Forms.Kindphong.gr_kindphong, 1)
                            Press(Forms.Kindphong.bt_remove)
                            Forms.Kindphong.Close()
                            Forms.QL_ban_hang.mm_khaibaophong.PerformClick()
                            ' bt_remove is pressed with no room chosen. Every room of the company
                            ' must be deleted, and bt_create must become enabled again so rooms
                            ' can be declared anew.
                            Press(Forms.Phong.bt_remove)
                            Assert.True(Forms.Phong.bt_create.Enabled)
                            Forms.Phong.Close()
                        End Sub)
            Assert.Empty(Rows("select * from kindphong where ms=@p0", vip).Rows)
            Assert.Empty(Rows("select * from phong where ms_company=@p0", Company(program)).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub WithThePromotionRemovedAndNoHistoryKeptACancelledBillIsDeletedAtFullPrice()
        Using program As ProgramUnderTest = Shop()
            program.Run(Sub()
                            ' A 10 percent promotion valid from yesterday to tomorrow is created,
                            ' then cancelled with bt_huy. Its success message is asserted later.
                            Forms.QL_ban_hang.mm_khuyenmai.PerformClick()
                            Forms.Khuyenmai.tx_giam.Text = "10"
                            Forms.Khuyenmai.pi_1.Value = DateTime.Today.AddDays(-1)
                            Forms.Khuyenmai.pi_2.Value = DateTime.Today.AddDays(1)
                            Press(Forms.Khuyenmai.bt_tao)
                            Press(Forms.Khuyenmai.bt_huy)
                            Forms.Khuyenmai.Close()
                            Forms.QL_ban_hang.mm_savehistory.PerformClick()
                            ' The save button starts disabled. Choosing index 0 enables it and
                            ' stores savehistory as 0, which the next database check reads.
                            Assert.False(Forms.Savehistory.bt_save.Enabled)
                            Forms.Savehistory.cb_savehistory.SelectedIndex = 0
                            Press(Forms.Savehistory.bt_save)
                            Forms.Savehistory.Close()
                        End Sub)
            Assert.True(program.Shown("Hủy khuyến mãi thành công!"))
            ' Promotions are keyed by the chain shown on the login window. After the cancellation
            ' none may remain.
            Assert.Empty(Rows("select * from khuyenmai where ms_chuoi=@p0", program.Get(Function() Forms.Form1.tx_ms_chuoi.Text)).Rows)
            Assert.Equal("0", CStr(Scalar("select savehistory from taikhoan where ms=@p0", Company(program))))
            ' The charge is read only after the ti_km timer has stopped.
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_km.Enabled)
            ' 60,000 with a zero discount shows the room is billed at full price once the
            ' promotion is gone.
            Assert.Equal("60,000", HourCharge(program, "bt_ban_02"))
            Dim bill As String = program.Get(Function()
                                                 Assert.Equal("0", Forms.QL_ban_hang.tx_tien_giam.Text)
                                                 ' With no history kept, cancelling the room must
                                                 ' delete its bill1 row entirely rather than mark it.
                                                 Press(Forms.QL_ban_hang.bt_huyban)
                                                 Return Forms.QL_ban_hang.lbl_ms_ban_chon.Text
                                             End Function)
            Assert.Empty(Rows("select * from bill1 where ms=@p0", bill).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheShiftPutsTheStaffMembersBillsIntoTheLedgerAndEndsTheProgram()
        Using program As ProgramUnderTest = Shop()
            ' The 700,000 receipt is the shift's opening fund. The closing row must report it plus
            ' the bills' total as the remaining amount.
            Receipt(program, "Quỹ đầu ca", 700000)
            ' Each room gets one beer at 20,000 before its session ends, so the two bills total at
            ' least 40,000.
            For Each room As String In {"bt_ban_01", "bt_ban_02"}
                program.Run(Sub()
                                Press(CType(Forms.QL_ban_hang.Controls.Find(room, True).Single(), Button))
                                Press(Forms.QL_ban_hang.bt_batdau)
                                ClickRow(Forms.QL_ban_hang.grv_menu, 0)
                                Press(Forms.QL_ban_hang.bt_ketthuc)
                            End Sub)
            Next
            Dim login As String = program.Get(Function() Forms.Form1.tx_ms_login.Text)
            ' The total is summed per login, i.e. per staff member, before closing. The ledger row
            ' must carry this exact figure.
            Dim total As Double = CDbl(Scalar("select sum(tongtien) from bill1 where ms_nv=@p0", login))
            Assert.True(total >= 40000)
            ' "Đóng khung này" only closes the dialog.
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_thoat.PerformClick()
                            ' Pressing bt_dong must close only the shift dialog and leave the main
                            ' window visible. The menu is then opened again to close the shift for
                            ' real.
                            Press(Forms.Ketthucca.bt_dong)
                            Assert.True(Forms.QL_ban_hang.Visible)
                            Forms.QL_ban_hang.mm_thoat.PerformClick()
                        End Sub)
            ' This Run is kept separate because saving ends the program. Ends then waits for the
            ' process to finish.
            program.Run(Sub() Press(Forms.Ketthucca.bt_save_login))
            Assert.True(program.Ends())
            ' The newest ledger row of this login must be of kind 0, with income equal to the
            ' bills' total and a remaining amount of 700,000 plus that total. No bill of the login
            ' may be left unclosed.
            Dim row As DataRow = Rows("select * from thuchi where ms_nv=@p0 order by ms desc", login).Rows(0)
            Assert.Equal(0, row("kind"))
            Assert.Equal(total, row("thu_thanhtien"))
            Assert.Equal(700000 + total, row("ton"))
            Assert.Empty(Rows("select * from bill1 where ms_nv=@p0 and chotca=0", login).Rows)
        End Using
    End Sub
    <Fact>
    Public Sub HelpShowsTheExpiryAndTheVersionAndANewerVersionIsDownloaded()
        ' A fake setup file whose content is "setup", so the download can be compared byte for
        ' byte later.
        Dim setup As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".exe")
        IO.File.WriteAllText(setup, "setup")
        Using program As ProgramUnderTest = LoggedIn()
            ' The login window's update check has run.
            program.WaitUntil(Function() Forms.Form1.tx_version_new.Text <> "")
            program.Run(Sub()
                            ' Each menu shows one message. The last two messages compared are the
                            ' expiry date 8 days from today and the note that the current version
                            ' is the newest.
                            Forms.QL_ban_hang.mm_limit.PerformClick()
                            Forms.QL_ban_hang.mm_infoversion.PerformClick()
                        End Sub)
            Assert.Equal({"Hạn sử dụng !: Tài khoản của bạn hết hạng vào " & DateTime.Today.AddDays(8).ToString("dd/MM/yyyy") & " !",
                          "Phiên bản đang sử dụng Version - 1.6.0.2  !: Bạn đang dùng phiên bản mới nhất !"}, program.Messages.Skip(program.Messages.Count - 2))
        End Using
        ' The kindfor 0 upversion row now announces a newer version, downloadable from a file URI
        ' pointing at the fake setup. The Finally block puts the row back for other tests.
        Execute("update upversion set version=@p0, loadsetup=@p1 where kindfor=0", "1.6.0.3", New Uri(setup).AbsoluteUri)
        Try
            ' The instance is not in a Using block because it must be disposed before the
            ' downloaded file is deleted.
            Dim program As New ProgramUnderTest()
            ' At the start the login window offers the new version: not now.
            program.Answer(DialogResult.Cancel)
            program.WaitUntil(Function() program.Shown("Đã có phiên bản mới Version - 1.6.0.3"))
            Register(program)
            program.Run(Sub() Forms.Form1.bt_dangnhap.PerformClick())
            program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            program.WaitUntil(Function() Forms.Form1.tx_version_new.Text <> "")
            ' Agreeing downloads the setup under the name the program gives it in its folder.
            Dim download As String = IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location) & "\dravedex_update.exe"
            program.Run(Sub() Forms.QL_ban_hang.mm_infoversion.PerformClick())
            ' Mono's Shell cannot start it: the update window shows the error and closes.
            program.WaitUntil(Function() program.Shown("File not found."))
            ' The downloaded file must hold exactly the fake setup's content.
            Assert.Equal("setup", IO.File.ReadAllText(download))
            Assert.True(program.Shown("Đã có phiên bản mới Version - 1.6.0.3  !: Hãy nâng cấp"))
            program.Dispose()
            ' Deleting the download keeps later runs from finding an old file in the program's
            ' folder.
            IO.File.Delete(download)
        Finally
            Execute("update upversion set version=@p0, loadsetup=@p1 where kindfor=0", "1.6.0.2", "")
        End Try
    End Sub

    <Fact>
    Public Sub TheHelpPagesGoToTheBrowserAndTheProgramGoesOn()
        ' A browser opener of the test's own, first on the PATH, writes down the addresses it gets.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(folder)
        Dim opened As String = IO.Path.Combine(folder, "opened")
        ' The script appends its arguments, one line per call, to the file named by opened. The
        ' path is quoted in single quotes for the shell.
        IO.File.WriteAllText(IO.Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & opened & "'" & vbLf)
        ' chmod is needed because WriteAllText creates a file that is not executable, and the
        ' script must be runnable from PATH.
        Printer.Run("chmod", "+x " & IO.Path.Combine(folder, "xdg-open"))
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' The colon separator is the Unix PATH form. Prepending the folder makes this opener found
        ' before the system one.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Try
            Using program As ProgramUnderTest = LoggedIn()
                program.Run(Sub() Forms.QL_ban_hang.mm_hdsd.PerformClick())
                ' The first call creates the file. After the second menu the file must hold two
                ' lines, one address per page.
                program.WaitUntil(Function() IO.File.Exists(opened))
                program.Run(Sub() Forms.QL_ban_hang.mm_manufacture.PerformClick())
                program.WaitUntil(Function() IO.File.ReadAllLines(opened).Length = 2)
                Assert.Equal({"http://www.teldeza.example/huong-dan-su-dung-phan-mem-quan-ly-khach-san-va-chuoi-khach-san-hotel-va-chuoi-hotel-teldeza-hotel-keyw-keyn-12",
                              "http://www.teldeza.example"}, IO.File.ReadAllLines(opened))
                ' The main window goes on answering its menus.
                program.Run(Sub() Forms.QL_ban_hang.mm_limit.PerformClick())
                Assert.True(program.Shown("Hạn sử dụng !"))
            End Using
        Finally
            ' PATH is restored in Finally so later tests in the same process do not use the fake
            ' opener.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
