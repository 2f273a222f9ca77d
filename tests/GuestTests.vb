''' <summary>Menu QL khách hàng: guests with their VIP level and room, bookings and check-in.</summary>
Public Class GuestTests
    ''' <summary>
    ''' Two VIP levels with a discount of 5 are added on top of WithRooms' rooms; the caller owns
    ''' the returned program and disposes it with Using.
    ''' </summary>
    Private Shared Function Shop() As ProgramUnderTest
        Dim program As ProgramUnderTest = WithRooms()
        ' Two VIP levels, so that a guest's level can be told from the first one.
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_vip.PerformClick()
                        For Each level As String In {"VIP1", "VIP2"}
                            Forms.Vip_cus.tx_ma.Text = level
                            Forms.Vip_cus.tx_giam.Text = "5"
                            Press(Forms.Vip_cus.bt_add)
                        Next
                        Forms.Vip_cus.Close()
                    End Sub)
        Return program
    End Function

    ''' <summary>Fills the guest fields of Creat_khach and presses "Thêm".</summary>
    Private Shared Sub AddGuest(form As Creat_khach, name As String, phone As String, level As String)
        ' bt_lammoi clears the form first, so each call fills in empty fields.
        Press(form.bt_lammoi)
        form.tx_name.Text = name
        ' The ID number and email are built from the phone, so a unique phone keeps them unique
        ' too.
        form.tx_cmnd.Text = "0790" & phone
        form.tx_namsinh.Text = "1990"
        form.tx_sdt.Text = phone
        form.tx_email.Text = phone & "@example.com"
        form.cb_code_vip.SelectedIndex = form.cb_code_vip.FindStringExact(level)
        Press(form.bt_add)
    End Sub

    Private Shared Function Guest(phone As String) As DataRow
        ' Rows(0) fails the test when no guest has that phone.
        Return Rows("select * from khachhang where sdt=@p0", phone).Rows(0)
    End Function

    Private Shared Function Level(name As String) As Integer
        ' order by ms desc makes the newest level of that name the one returned.
        Return CInt(Scalar("select ms from vip where ma=@p0 order by ms desc", name))
    End Function

    <Fact>
    Public Sub GuestsAreAddedChangedFoundAndRemovedAndADuplicatePhoneShowsTheGuestWithItsVipLevel()
        Using program As ProgramUnderTest = Shop()
            ' The guest is found by phone, so a fresh number starting with 09 keeps lookups to
            ' this test's guest.
            Dim phone As String = UniqueName("09")
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_creat_kh.PerformClick()
                            AddGuest(Forms.Creat_khach, "Nguyễn Văn An", phone, "VIP2")
                        End Sub)
            Assert.True(program.Shown("Thêm khách hàng mới thành công."))
            Dim added As DataRow = Guest(phone)
            Assert.Equal(Level("VIP2"), added("vip"))
            ' A new guest starts with status 0 and becomes the current guest, whose ms the main
            ' window shows in lbl_ms_kh.
            Assert.Equal(0, added("status"))
            Assert.Equal(CStr(added("ms")), program.Get(Function() Forms.QL_ban_hang.lbl_ms_kh.Text))
            ' The same phone again: refused, and the form shows the guest that has it.
            program.Messages.Clear()
            program.Answer(DialogResult.No)
            Dim shown As String = program.Get(Function()
                                                  AddGuest(Forms.Creat_khach, "Trần Thị Bình", phone, "VIP1")
                                                  ' The fields are read in the same call, after the
                                                  ' refusal has loaded the existing guest.
                                                  Return Forms.Creat_khach.tx_name.Text & " " & Forms.Creat_khach.cb_code_vip.Text
                                              End Function)
            Assert.Equal({"Chú ý: Khách hàng này đã tồn tại. Bạn có tạo mới không?"}, program.Messages)
            ' The form shows the guest that owns the phone, with level VIP2, not the typed Trần
            ' Thị Bình and VIP1.
            Assert.Equal("Nguyễn Văn An VIP2", shown)
            Assert.Equal(1, Rows("select * from khachhang where sdt=@p0", phone).Rows.Count)
            program.Run(Sub()
                            Dim form As Creat_khach = Forms.Creat_khach
                            form.tx_name.Text = "Nguyễn Văn Anh"
                            form.cb_code_vip.SelectedIndex = form.cb_code_vip.FindStringExact("VIP1")
                            ' bt_change updates the guest now loaded in the form, both name and
                            ' level.
                            Press(form.bt_change)
                            form.tx_search.Text = "Văn Anh"
                            Press(form.bt_tim)
                            ' A search on part of the name finds one guest; rows with an empty
                            ' cell 0 are not counted.
                            Assert.Equal(1, form.gr_khach.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(0).Value) <> ""))
                            Assert.Equal("VIP1", form.cb_code_vip.Text)
                        End Sub)
            Assert.Equal("Nguyễn Văn Anh", Guest(phone)("name"))
            Assert.Equal(Level("VIP1"), Guest(phone)("vip"))
            ' bt_remove deletes the guest still loaded in the form.
            program.Run(Sub() Press(Forms.Creat_khach.bt_remove))
            Assert.True(program.Shown("Gỡ bỏ khách hàng thành công."))
            Assert.Empty(Rows("select * from khachhang where sdt=@p0", phone).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub ARoomListsItsGuestsAndAClickMakesOneTheCurrentGuest()
        Using program As ProgramUnderTest = Shop()
            Dim first As String = UniqueName("09")
            Dim second As String = UniqueName("09")
            ' Room 2 in use: Creat_khach opens on it, and its guests are that room's.
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_ban_02)
                            Press(Forms.QL_ban_hang.bt_batdau)
                            Forms.QL_ban_hang.mm_creat_kh.PerformClick()
                            Dim form As Creat_khach = Forms.Creat_khach
                            Assert.Equal("Phòng 02", form.cb_phong.Text)
                            AddGuest(form, "Lê Văn Cường", first, "VIP2")
                            ' cb_phong takes the room's bill ms shown in lbl_ms_ban_chon as its
                            ' value, not the room number.
                            form.cb_phong.SelectedValue = CInt(Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
                            AddGuest(form, "Phạm Thị Dung", second, "VIP1")
                            ' Value 0 picks no room, and the guest grid is expected to be empty.
                            form.cb_phong.SelectedValue = 0
                            Assert.Equal(0, form.gr_khach.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(0).Value) <> ""))
                            form.cb_phong.SelectedIndex = form.cb_phong.FindStringExact("Phòng 02")
                            ' Choosing Phòng 02 by name lists both guests in the order they were
                            ' added.
                            Assert.Equal({"Lê Văn Cường", "Phạm Thị Dung"}, form.gr_khach.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
                            ClickRow(form.gr_khach, 0)
                            ' A click on a guest row makes that guest current in the main window.
                            Assert.Equal(CStr(Guest(first)("ms")), Forms.QL_ban_hang.lbl_ms_kh.Text)
                            ' Found from another room, a guest stays listed, with the guest's room picked.
                            form.cb_phong.SelectedValue = 0
                            form.tx_search.Text = "Phạm Thị Dung"
                            Press(form.bt_tim)
                            Assert.Equal({"Phạm Thị Dung"}, form.gr_khach.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
                            ' The search result moves cb_phong to the room the found guest is in.
                            Assert.Equal("Phòng 02", form.cb_phong.Text)
                            form.Close()
                            ' The sales screen lists the room's guests; a double click reopens the guest.
                            Press(Forms.QL_ban_hang.bt_ban_02)
                            Dim guests As DataGridView = Forms.QL_ban_hang.gr_ds_khach
                            Assert.Equal({"Lê Văn Cường", "Phạm Thị Dung"}, guests.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray())
                            ' A double click on row 1 reopens Creat_khach on that guest, with its
                            ' VIP level.
                            ClickRow(guests, 1, twice:=True)
                            Assert.Equal("Phạm Thị Dung", Forms.Creat_khach.tx_name.Text)
                            Assert.Equal("VIP1", Forms.Creat_khach.cb_code_vip.Text)
                        End Sub)
            ' The second guest ends with status 1, where a newly added guest starts at 0.
            Assert.Equal(1, Guest(second)("status"))
        End Using
    End Sub

    ''' <summary>From Creat_khach's "Quản lý đặt phòng": Datphong for the current guest.</summary>
    Private Shared Sub OpenBookings(program As ProgramUnderTest, name As String, phone As String)
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_creat_kh.PerformClick()
                        AddGuest(Forms.Creat_khach, name, phone, "VIP2")
                        ' The button opens Datphong for the guest just added.
                        Press(Forms.Creat_khach.bt_tao_don_hang)
                    End Sub)
    End Sub

    Private Shared Sub Book(form As Datphong, room As Integer, from As DateTime, until As DateTime, prepaid As String)
        ' Rooms are listed in order, so room n sits at index n - 1: room 3 is Phòng 03.
        form.cb_phong.SelectedIndex = room - 1
        form.pi_1.Value = from
        form.pi_2.Value = until
        form.tx_tra_truoc.Text = prepaid
        Press(form.bt_tao_don_hang)
    End Sub

    <Fact>
    Public Sub RoomsAreBookedChangedFoundAndRemovedAndAClashingBookingIsRefused()
        Using program As ProgramUnderTest = Shop()
            Dim day As DateTime = DateTime.Today.AddDays(3)
            Dim first As String = UniqueName("09")
            Dim second As String = UniqueName("09")
            OpenBookings(program, "Võ Văn Em", first)
            program.Run(Sub()
                            Dim form As Datphong = Forms.Datphong
                            Assert.Equal("Võ Văn Em", form.tx_name.Text)
                            Assert.Equal("VIP2", form.cb_code_vip.Text)
                            Book(form, 3, day.AddHours(10), day.AddHours(14), "200000")
                            ' Column 6 of the booking grid shows the prepayment with a thousands
                            ' separator.
                            Assert.Equal("200,000", form.gr_dat.Rows(0).Cells(6).Value)
                            form.Close()
                        End Sub)
            Assert.True(program.Shown("Đặt phòng thành công."))
            Dim booking As DataRow = Rows("select * from datphong where sdtkh=@p0", first).Rows(0)
            Assert.Equal(3, booking("vitrip"))
            Assert.Equal("Phòng 03", booking("namep"))
            Assert.Equal(200000.0, booking("tratruoc"))
            ' batdau keeps the exact start hour of the booking.
            Assert.Equal(day.AddHours(10), booking("batdau"))
            ' Another guest: the same room at an hour inside that booking is refused, another room is not.
            OpenBookings(program, "Đỗ Thị Giang", second)
            ' 12:00 to 16:00 in room 3 overlaps the booking from 10:00 to 14:00.
            program.Run(Sub() Book(Forms.Datphong, 3, day.AddHours(12), day.AddHours(16), "0"))
            Assert.True(program.Shown("Phòng này đã được đặt trước trong thời gian này."))
            ' So is a booking that starts with it and ends after it.
            program.Run(Sub() Book(Forms.Datphong, 3, day.AddHours(10), day.AddHours(16), "0"))
            ' Messages pile up across calls, so a count of 2 means both clashing attempts were
            ' refused.
            Assert.Equal(2, program.Messages.Where(Function(m) m.Contains("Phòng này đã được đặt trước")).Count())
            ' Neither refused attempt left a datphong row for the second guest.
            Assert.Empty(Rows("select * from datphong where sdtkh=@p0", second).Rows)
            program.Run(Sub()
                            Dim form As Datphong = Forms.Datphong
                            ' Room 4 is free at that time, so this booking goes through; index 4
                            ' then moves it to Phòng 05 with bt_change.
                            Book(form, 4, day.AddHours(12), day.AddHours(16), "0")
                            form.cb_phong.SelectedIndex = 4
                            Press(form.bt_change)
                            ' Search: the bookings not yet checked in, by a word of the guest's name and by room.
                            form.tx_search.Text = "Thị Giang"
                            Press(form.bt_tim)
                            Assert.Equal("Phòng 05", form.gr_dat.Rows(0).Cells(5).Value)
                            form.tx_search.Text = ""
                            ' Room search index 3 lists only the Phòng 03 booking.
                            form.cb_phong_tim.SelectedIndex = 3
                            Press(form.bt_tim)
                            Assert.Equal("Võ Văn Em", form.gr_dat.Rows(0).Cells(2).Value)
                            Assert.Equal(1, form.gr_dat.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(0).Value) <> ""))
                            ' Status index 1 with room index 0 finds nothing here, since neither
                            ' booking has been checked in.
                            form.cb_status_phong.SelectedIndex = 1
                            form.cb_phong_tim.SelectedIndex = 0
                            Press(form.bt_tim)
                            Assert.Equal(0, form.gr_dat.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(0).Value) <> ""))
                            form.cb_status_phong.SelectedIndex = 0
                            form.tx_search.Text = "Thị Giang"
                            Press(form.bt_tim)
                            ' The second guest's booking is found by name, selected and removed.
                            ClickRow(form.gr_dat, 0)
                            Press(form.bt_remove)
                        End Sub)
            Assert.True(program.Shown("Hủy đặt phòng thành công."))
            Assert.Empty(Rows("select * from datphong where sdtkh=@p0", second).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub CheckingInOpensTheBookedRoomWithThePrepaymentAndTheGuest()
        Using program As ProgramUnderTest = Shop()
            AddItem(program, "Bia Sài Gòn", 20000, 100)
            Dim phone As String = UniqueName("09")
            OpenBookings(program, "Hồ Văn Hải", phone)
            ' The booking starts now, in room 5 with 50000 prepaid, so it can be checked in at
            ' once.
            program.Run(Sub() Book(Forms.Datphong, 5, DateTime.Now, DateTime.Now.AddHours(2), "50000"))
            program.Run(Sub() Press(Forms.Datphong.bt_nhanphong))
            ' Check-in ends on the main window, which is polled until room 5 is current and its
            ' one guest is listed.
            program.WaitUntil(Function() Forms.QL_ban_hang.lbl_vi_tri_ban.Text = "5" AndAlso Forms.QL_ban_hang.gr_ds_khach.RowCount = 1)
            Dim bill As DataRow = Rows("select * from bill1 where trangthai=1 and vt_ban=5 and ms_company=@p0", Company(program)).Rows(0)
            Assert.Equal(50000.0, bill("tien_tratruoc"))
            ' The guest's ms_phong holds the new bill's ms, and the booking's status becomes 1.
            Assert.Equal(bill("ms"), Guest(phone)("ms_phong"))
            Assert.Equal(1, Rows("select status from datphong where sdtkh=@p0", phone).Rows(0)(0))
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Assert.Equal(CStr(bill("ms")), main.lbl_ms_ban_chon.Text)
                            Assert.Equal("Hồ Văn Hải", main.gr_ds_khach.Rows(0).Cells(1).Value)
                            ClickRow(main.grv_menu, 0)
                            ' The click orders one Bia Sài Gòn at 20000; less the 50000 prepaid,
                            ' the total is -30000.
                            Assert.Equal(-30000.0, CDbl(main.tx_tong_tien.Text))
                        End Sub)
        End Using
    End Sub
End Class
