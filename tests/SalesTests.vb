''' <summary>The sales screen: rooms, sessions, orders, hour charges and bills.</summary>
Public Class SalesTests
    ''' <summary>
    ''' The hourly prices of the four time bands, 60,000 to 120,000, given with DayBands() to
    ''' DeclareRooms.
    ''' </summary>
    Private Shared ReadOnly DayPrices() As Double = {60000, 80000, 100000, 120000}

    ''' <summary>Logs in to a new karaoke with rooms, a room type and two menu items.</summary>
    Private Shared Function OpenShop() As ProgramUnderTest
        ' Each test logs in with a new account, so its karaoke, rooms and stock start fresh.
        Dim program As ProgramUnderTest = LoggedIn()
        DeclareRooms(program, DayBands(), DayPrices)
        ' Stock of 100 beers and 10 fruit plates: the stock asserts below count down from these.
        AddItem(program, "Bia Sài Gòn", 20000, 100)
        AddItem(program, "Trái cây", 150000, 10)
        Return program
    End Function

    ''' <summary>The bill lines on "Chi tiết phòng": item, unit price, quantity, line total.</summary>
    Private Shared Function Lines(main As QL_ban_hang) As List(Of String)
        ' The placeholder new row is skipped; FormattedValue gives the grouped numbers, e.g. "Bia
        ' Sài Gòn 20,000 x1 = 20,000".
        Return main.gr_menu_goi.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(3).Value) & " " & CStr(r.Cells(5).FormattedValue) & " x" & CStr(r.Cells(6).FormattedValue) & " = " & CStr(r.Cells(7).FormattedValue)).ToList()
    End Function

    Private Shared Function MenuRow(main As QL_ban_hang, name As String) As Integer
        ' Column 1 of the menu grid holds the item name; First throws if no row has it.
        Return main.grv_menu.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = name).Index
    End Function

    ''' <summary>Selects a room and starts a session with the given items ordered once each.</summary>
    Private Shared Sub StartSession(program As ProgramUnderTest, room As Button, ParamArray items() As String)
        program.Run(Sub()
                        Dim main As QL_ban_hang = Forms.QL_ban_hang
                        ' The room is pressed before bt_batdau, so the session opens on that room,
                        ' and the items ordered land on its bill.
                        Press(room)
                        Press(main.bt_batdau)
                        For Each item As String In items
                            ClickRow(main.grv_menu, MenuRow(main, item))
                        Next
                    End Sub)
    End Sub

    Private Shared Function Stock(program As ProgramUnderTest, name As String) As Double
        ' Item names repeat across tests, so the stock is looked up within this program's company.
        Return CDbl(Scalar("select soluong from hang where name=@p0 and ms_company=@p1", name, Company(program)))
    End Function

    Private Shared Function Bill(program As ProgramUnderTest) As DataRow
        ' The selected room's bill is found through the text of lbl_ms_ban_chon; Rows(0) throws if
        ' bill1 has no such row.
        Dim ms As String = program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
        Return Rows("select * from bill1 where ms=@p0", ms).Rows(0)
    End Function

    <Fact>
    Public Sub SelectingARoomShowsItsOpenBillAndAnEmptyRoomShowsNothing()
        Using program As ProgramUnderTest = OpenShop()
            ' The room button is fetched on the program's thread through Forms_.
            StartSession(program, Forms_(program, "bt_ban_03"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Press(main.bt_ban_05)
                            Assert.Equal("Phòng 05", main.lbl_banchon.Text)
                            Assert.Empty(Lines(main))
                            ' Room 05 has no session, so its total is 0 and it can be started.
                            Assert.Equal("0", main.tx_tong_tien.Text)
                            Assert.True(main.bt_batdau.Enabled)
                            Press(main.bt_ban_03)
                            Assert.Equal("Phòng 03", main.lbl_banchon.Text)
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(main))
                            ' Menu total 20,000 + 150,000 = 170,000; the session has just started,
                            ' so the total matches it.
                            Assert.Equal("170,000", main.tx_tien_thuc_don.Text)
                            Assert.Equal("170,000", main.tx_tong_tien.Text)
                            ' A room with an open bill cannot be started again.
                            Assert.False(main.bt_batdau.Enabled)
                        End Sub)
        End Using
    End Sub

    ''' <summary>Finds a control of the main window by name, on the program's thread.</summary>
    Private Shared Function Forms_(program As ProgramUnderTest, name As String) As Button
        ' Find searches nested controls too; Single throws unless exactly one control has the
        ' name.
        Return program.Get(Function() CType(Forms.QL_ban_hang.Controls.Find(name, True).Single(), Button))
    End Function

    <Fact>
    Public Sub StartingASessionOpensABillForTheRoomAndLightsItUp()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_07"))
            Dim row As DataRow = Bill(program)
            ' trangthai 1 marks the bill open, billhuy 0 marks it neither cancelled nor reopened.
            Assert.Equal(1, row("trangthai"))
            Assert.Equal(7, row("vt_ban"))
            Assert.Equal("Phòng 07", row("name_ban"))
            Assert.Equal(0, row("billhuy"))
            program.Run(Sub()
                            ' The room's background picture is 24 wide while it has an open bill
                            ' and 16 while idle; room 08 stays idle.
                            Assert.Equal(24, Forms.QL_ban_hang.bt_ban_07.BackgroundImage.Width)
                            Assert.Equal(16, Forms.QL_ban_hang.bt_ban_08.BackgroundImage.Width)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OrderingAddsABillLineTakesStockAndRefusesAnItemAlreadyOnTheBill()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_02"), "Bia Sài Gòn")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ' Ordering the beer again is refused with a message, leaving one beer
                            ' line.
                            ClickRow(main.grv_menu, MenuRow(main, "Bia Sài Gòn"))
                            ClickRow(main.grv_menu, MenuRow(main, "Trái cây"))
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(main))
                        End Sub)
            Assert.True(program.Shown("Đã có trong danh sách gọi"))
            ' Stock drops by one per item ordered: 100 - 1 = 99 and 10 - 1 = 9; the refused order
            ' took none.
            Assert.Equal(99, Stock(program, "Bia Sài Gòn"))
            Assert.Equal(9, Stock(program, "Trái cây"))
            Assert.Equal(2, Rows("select * from bill_detail1 where ms_ban=@p0", Bill(program)("ms")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub WithOneMenuItemThemVaoBanAddsThatItem()
        Using program As ProgramUnderTest = LoggedIn()
            DeclareRooms(program, DayBands(), DayPrices)
            ' A karaoke with one menu item, so bt_add_mon has only that item to add.
            AddItem(program, "Khăn lạnh", 5000, 50)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Press(main.bt_ban_01)
                            Press(main.bt_batdau)
                            Press(main.bt_add_mon)
                            Assert.Equal({"Khăn lạnh 5,000 x1 = 5,000"}, Lines(main))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub QuantitiesAreSetRaisedLoweredAndRemovedWithTheStock()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_04"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "5"
                            ' Set to 5: 5 x 20,000 = 100,000.
                            Press(main.bt_dat_sl)
                            Assert.Equal("Bia Sài Gòn 20,000 x5 = 100,000", Lines(main)(0))
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "2"
                            Press(main.bt_them_sl)
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "3"
                            ' Raised by 2 to 7, then lowered by 3 to 4: 4 x 20,000 = 80,000, with
                            ' the fruit 80,000 + 150,000 = 230,000.
                            Press(main.bt_giam_sl)
                            Assert.Equal("Bia Sài Gòn 20,000 x4 = 80,000", Lines(main)(0))
                            Assert.Equal("230,000", main.tx_tong_tien.Text)
                        End Sub)
            ' The stock follows the quantity on the bill: 100 - 4 = 96.
            Assert.Equal(96, Stock(program, "Bia Sài Gòn"))
            ' The keypad: 1 then 2 and "Đặt" sets twelve.
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            ' Pressing the quantity box opens the Set_sl keypad.
                            Press(main.tx_sl_them)
                            Press(Forms.Set_sl.bt_1)
                            Press(Forms.Set_sl.bt_2)
                            Press(Forms.Set_sl.bt_ok)
                            Assert.Equal("Bia Sài Gòn 20,000 x12 = 240,000", Lines(main)(0))
                            ClickRow(main.gr_menu_goi, 1)
                            ' Removing the fruit line gives its one plate back to stock.
                            Press(main.bt_remove_mon_bill)
                            Assert.Equal({"Bia Sài Gòn 20,000 x12 = 240,000"}, Lines(main))
                        End Sub)
            ' 100 - 12 = 88 beers left, and the fruit is back at 10.
            Assert.Equal(88, Stock(program, "Bia Sài Gòn"))
            Assert.Equal(10, Stock(program, "Trái cây"))
        End Using
    End Sub

    <Fact>
    Public Sub ChangingALineUnitPriceChangesItsTotal()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_06"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            ' Setting Value by code raises no end-of-edit event, so OnCellEndEdit
                            ' is called through reflection for column 5, row 0, as when a user
                            ' finishes typing.
                            main.gr_menu_goi.Rows(0).Cells(5).Value = "25000"
                            Dim grid As DataGridView = main.gr_menu_goi
                            grid.GetType().GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(5, 0)})
                            Assert.Equal("Bia Sài Gòn 25,000 x1 = 25,000", Lines(main)(0))
                            ' 25,000 + 150,000 = 175,000.
                            Assert.Equal("175,000", main.tx_tong_tien.Text)
                        End Sub)
            ' The new unit price is saved to the bill line in bill_detail1.
            Assert.Equal(25000, CDbl(Scalar("select dongia from bill_detail1 where mon=@p0 and ms_ban=@p1", "Bia Sài Gòn", Bill(program)("ms"))))
        End Using
    End Sub

    ''' <summary>Moves the start of the room's open bill back, as if the session had run that long, and selects the room again.</summary>
    Private Shared Sub RunFor(program As ProgramUnderTest, room As Button, minutes As Integer, Optional start As DateTime = Nothing)
        ' A DateTime left at Nothing is its minimum value and means "not given": the start is then
        ' the given number of minutes before now.
        If start = Nothing Then start = DateTime.Now.AddMinutes(-minutes)
        Execute("update bill1 set batdau=@p0 where ms=@p1", start, Bill(program)("ms"))
        ' Selecting the room again makes the screen read the moved start.
        program.Run(Sub() Press(room))
    End Sub

    <Fact>
    Public Sub TheHourChargeFollowsTheTimeBandsOfTheRoomType()
        ' A session of two and a half hours: its first hour in band 1, its second in band 2, the
        ' last half hour in band 3.
        Dim start As DateTime = DateTime.Now.AddMinutes(-150)
        ' Seconds are dropped so that start falls on a whole minute and the band edges below match
        ' it exactly.
        start = start.AddSeconds(-start.Second)
        Dim points(4, 1) As Integer
        ' Band edges: the start of the session's hour, start + 60, start + 120, start + 600 and
        ' start + 660; e.g. a start of 14:27 gives 14:00, 15:27, 16:27, 00:27 and 01:27.
        Dim marks() As DateTime = {start.AddMinutes(-start.Minute), start.AddMinutes(60), start.AddMinutes(120), start.AddMinutes(600), start.AddMinutes(660)}
        For i As Integer = 0 To 4
            ' Each edge is kept as hour and minute, so edges after midnight wrap, as 00:27 above.
            points(i, 0) = marks(i).Hour
            points(i, 1) = marks(i).Minute
        Next
        Using program As ProgramUnderTest = LoggedIn()
            ' 60 minutes at 60,000 + 60 minutes at 80,000 + 30 minutes at 100,000 = 60,000 +
            ' 80,000 + 50,000 = 190,000.
            DeclareRooms(program, points, {60000, 80000, 100000, 120000})
            Dim room As Button = Forms_(program, "bt_ban_09")
            program.Run(Sub()
                            Press(room)
                            Press(Forms.QL_ban_hang.bt_batdau)
                        End Sub)
            ' The exact start is passed, so bill1 holds the whole-minute start that the edges were
            ' built from.
            RunFor(program, room, 150, start)
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_ketthuc))
            Dim row As DataRow = Bill(program)
            ' Ending the session closes the bill; with no items, the total is the hour charge
            ' alone.
            Assert.Equal(0, row("trangthai"))
            Assert.Equal(190000.0, row("tien_gio"))
            Assert.Equal(190000.0, row("tongtien"))
            ' The room goes back to its idle picture.
            program.Run(Sub() Assert.Equal(16, Forms.QL_ban_hang.bt_ban_09.BackgroundImage.Width))
        End Using
    End Sub

    <Fact>
    Public Sub APromotionTakesItsPercentOffTheHourChargeAndAPrepaymentAndTheAmountGivenGiveTheChange()
        Using program As ProgramUnderTest = OpenShop()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_khuyenmai.PerformClick()
                            Dim promotion As Khuyenmai = Forms.Khuyenmai
                            ' 10 percent off, valid from yesterday to tomorrow, so today is
                            ' covered.
                            promotion.tx_giam.Text = "10"
                            promotion.pi_1.Value = DateTime.Today.AddDays(-1)
                            promotion.pi_2.Value = DateTime.Today.AddDays(1)
                            Press(promotion.bt_tao)
                            promotion.Close()
                        End Sub)
            Assert.True(program.Shown("Tạo khuyến mãi thành công"))
            ' The main window's ti_km timer is waited on until it stops, before the session
            ' starts.
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_km.Enabled)
            Dim room As Button = Forms_(program, "bt_ban_10")
            StartSession(program, room, "Trái cây")
            ' One hour, all in band 1 or all in one band: the charge is one hour's price of that band.
            RunFor(program, room, 60)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Dim hour As Double = CDbl(main.tx_tien_gio.Text)
                            ' The band of a one-hour session depends on the time the test runs, so
                            ' only membership in DayPrices is checked.
                            Assert.Contains(hour, DayPrices)
                            ' E.g. an hour of 60,000 gives 6,000 off.
                            Assert.Equal((hour * 0.1).ToString("#,#"), main.tx_tien_giam.Text)
                            main.tx_tra_truoc.Text = "50000"
                            Press(main.bt_ketthuc)
                            ' Fruit plus the discounted hours minus the prepayment: with 60,000,
                            ' 150,000 + 54,000 - 50,000 = 154,000.
                            Dim due As Double = 150000 + hour * 0.9 - 50000
                            Assert.Equal(due.ToString("#,#"), main.tx_tong_tien.Text)
                            main.tx_kh_dua.Text = "500"
                            ' "500" means 500,000, so with 154,000 due the change is 346,000.
                            Assert.Equal((500000 - due).ToString("#,#"), main.tx_thoi_lai.Text)
                        End Sub)
            Dim row As DataRow = Bill(program)
            Assert.Equal(50000.0, row("tien_tratruoc"))
            Assert.Equal(CDbl(row("tien_gio")) * 0.1, row("tien_giamgia"))
            ' The stored total leaves the prepayment in: 150,000 + 90% of the hour charge.
            Assert.Equal(150000 + CDbl(row("tien_gio")) * 0.9, row("tongtien"))
        End Using
    End Sub

    <Fact>
    Public Sub TheBanknoteButtonsGiveTheChangeAndInBillClosesTheRoom()
        Using program As ProgramUnderTest = OpenShop()
            Dim room As Button = Forms_(program, "bt_ban_11")
            StartSession(program, room, "Trái cây", "Bia Sài Gòn")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ' Pressing the amount box opens the Input_money banknote window.
                            Press(main.tx_kh_dua)
                            Dim money As Input_money = Forms.Input_money
                            Press(money.bt_1tram)
                            Press(money.bt_1tram)
                            ' Two presses of bt_1tram give 200,000 against 170,000 of items, so
                            ' the change is 30,000.
                            Assert.Equal("30,000", money.tx_thoi_lai.Text)
                            Press(money.bt_ok)
                            ' The main window shows the amount in thousands, as typed amounts are.
                            Assert.Equal("200", main.tx_kh_dua.Text)
                            Assert.Equal("30,000", main.tx_thoi_lai.Text)
                            ' Paying this way closes the room, so it can be started again.
                            Assert.True(main.bt_batdau.Enabled)
                        End Sub)
            Dim row As DataRow = Bill(program)
            Assert.Equal(0, row("trangthai"))
            ' The session has just started, so the closed total is the items alone: 20,000 +
            ' 150,000.
            Assert.Equal(170000.0, row("tongtien"))
            ' A typed amount counts as the banknotes do.
            StartSession(program, Forms_(program, "bt_ban_12"), "Bia Sài Gòn")
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.tx_kh_dua)
                            TypeText(Forms.Input_money.tx_khach_dua, "50000")
                            Press(Forms.Input_money.bt_ok)
                            ' 50,000 typed shows as "50"; against one beer at 20,000 the change is
                            ' 30,000.
                            Assert.Equal("50", Forms.QL_ban_hang.tx_kh_dua.Text)
                            Assert.Equal("30,000", Forms.QL_ban_hang.tx_thoi_lai.Text)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheProvisionalBillIsSavedAndPrintedAndContinuingReopensTheSession()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_12"), "Bia Sài Gòn")
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_tong_tien)
                            ' After the provisional bill, bt_hattiep appears to let the session go
                            ' on.
                            Assert.True(Forms.QL_ban_hang.bt_hattiep.Visible)
                        End Sub)
            ' tamtinh 1 marks the bill provisional while it stays open (trangthai 1).
            Assert.Equal(1, Bill(program)("tamtinh"))
            Assert.Equal(1, Bill(program)("trangthai"))
            Assert.Equal(20000.0, Bill(program)("tongtien"))
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_hattiep)
                            Assert.False(Forms.QL_ban_hang.bt_hattiep.Visible)
                        End Sub)
            ' Continuing clears the provisional mark.
            Assert.Equal(0, Bill(program)("tamtinh"))
        End Using
    End Sub

    <Fact>
    Public Sub XuatBillClosesTheSessionAndTheDaysBillListShowsItWithItsTotal()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_13"), "Bia Sài Gòn", "Trái cây")
            ' bt_xuat_phieu_in closes the session, so trangthai becomes 0.
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_xuat_phieu_in))
            Dim ms As Object = Bill(program)("ms")
            Assert.Equal(0, Bill(program)("trangthai"))
            ' Tab 3 holds the day's bill list, grv_bill; its column 0 holds the same bill key as
            ' lbl_ms_ban_chon.
            program.Run(Sub() Forms.QL_ban_hang.TabControl1.SelectedIndex = 3)
            Assert.True(program.Get(Function() Forms.QL_ban_hang.grv_bill.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(0).Value) = CStr(ms))))
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Dim line As DataGridViewRow = main.grv_bill.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = CStr(ms))
                            ' One of the row's cells must show the total 20,000 + 150,000 =
                            ' 170,000.
                            Assert.Contains("170,000", line.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))
                            ' A double click shows that bill again, read-only.
                            Press(main.bt_ban_20)
                            ClickRow(main.grv_bill, line.Index, twice:=True)
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(main))
                            Assert.True(main.tx_tong_tien.ReadOnly)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CancellingARoomKeepsTheBillAsCancelledAndReturnsTheStock()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_14"), "Bia Sài Gòn", "Trái cây")
            Dim ms As Object = Bill(program)("ms")
            ' bt_huyban cancels the selected room's session.
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_huyban))
            Dim row As DataRow = Rows("select * from bill1 where ms=@p0", ms).Rows(0)
            Assert.Equal(0, row("trangthai"))
            ' The bill row stays, closed, with billhuy 2, while its lines are deleted.
            Assert.Equal(2, row("billhuy"))
            Assert.Equal(0, Rows("select * from bill_detail1 where ms_ban=@p0", ms).Rows.Count)
            ' Each ordered item is returned, so the stock is back at 100 and 10.
            Assert.Equal(100, Stock(program, "Bia Sài Gòn"))
            Assert.Equal(10, Stock(program, "Trái cây"))
            program.Run(Sub() Assert.True(Forms.QL_ban_hang.bt_batdau.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub MovingMergingAndSplittingRooms()
        Using program As ProgramUnderTest = OpenShop()
            StartSession(program, Forms_(program, "bt_ban_15"), "Bia Sài Gòn")
            ' Move room 15 to room 16.
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_chuyen_ban)
                            ' The target list is zero-based: index 15 is room 16.
                            Forms.Move_ban.cb_ban_to.SelectedIndex = 15
                            Press(Forms.Move_ban.bt_dongy)
                        End Sub)
            ' The room pictures change after the move, so the test polls until 16 is lit and 15 is
            ' idle.
            program.WaitUntil(Function() Forms.QL_ban_hang.bt_ban_16.BackgroundImage.Width = 24 AndAlso Forms.QL_ban_hang.bt_ban_15.BackgroundImage.Width = 16)
            Dim moved As DataRow = Bill(program)
            ' The move rewrites the same bill row's room number and name.
            Assert.Equal(16, moved("vt_ban"))
            Assert.Equal("Phòng 16", moved("name_ban"))
            ' Ended there, the next session on the selected room opens on the room moved to.
            program.Run(Sub()
                            ' The selected room is still the one moved to, so the new session and
                            ' its fruit go to room 16.
                            Press(Forms.QL_ban_hang.bt_ketthuc)
                            Press(Forms.QL_ban_hang.bt_batdau)
                            ClickRow(Forms.QL_ban_hang.grv_menu, MenuRow(Forms.QL_ban_hang, "Trái cây"))
                        End Sub)
            Dim again As DataRow = Bill(program)
            Assert.Equal(16, again("vt_ban"))
            StartSession(program, Forms_(program, "bt_ban_17"), "Bia Sài Gòn")
            ' Room 16 is selected again so that it is the room merged away.
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_ban_16))
            ' Merge room 16 into room 17.
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_gop_ban)
                            ' Index 16 is room 17.
                            Forms.Add_ban.cb_ban_to.SelectedIndex = 16
                            Press(Forms.Add_ban.bt_dongy)
                        End Sub)
            ' RowCount 3 is two bill lines plus the grid's placeholder row.
            program.WaitUntil(Function() Forms.QL_ban_hang.gr_menu_goi.RowCount = 3 AndAlso Forms.QL_ban_hang.lbl_banchon.Text = "Phòng 17")
            ' The merged lines are sorted, as their order in the grid is not checked.
            program.Run(Sub() Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(Forms.QL_ban_hang).OrderBy(Function(l) l)))
            ' Room 16's bill row is gone from bill1 after the merge.
            Assert.Equal(0, Rows("select * from bill1 where ms=@p0", again("ms")).Rows.Count)
            ' Split the beer off room 17 into room 18.
            program.Run(Sub()
                            Press(Forms.QL_ban_hang.bt_tach_ban)
                            Dim split As Share_ban = Forms.Share_ban
                            ' In the split window's grid, column 2 holds the item name.
                            Dim beer As Integer = split.grv_ban_goc.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(2).Value) = "Bia Sài Gòn").Index
                            ClickRow(split.grv_ban_goc, beer)
                            Press(split.bt_chuyen_qua)
                            ' Index 17 is room 18.
                            split.cb_ban_to.SelectedIndex = 17
                            Press(split.bt_dongy)
                        End Sub)
            ' One bill line plus the placeholder row.
            program.WaitUntil(Function() Forms.QL_ban_hang.gr_menu_goi.RowCount = 2)
            program.Run(Sub()
                            Assert.Equal({"Trái cây 150,000 x1 = 150,000"}, Lines(Forms.QL_ban_hang))
                            Press(Forms.QL_ban_hang.bt_ban_18)
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000"}, Lines(Forms.QL_ban_hang))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReopeningTheLastClosedRoomAndDecreasingKeepsTheHistory()
        Using program As ProgramUnderTest = OpenShop()
            Dim room As Button = Forms_(program, "bt_ban_19")
            StartSession(program, room, "Bia Sài Gòn")
            program.Run(Sub()
                            ClickRow(Forms.QL_ban_hang.gr_menu_goi, 0)
                            Forms.QL_ban_hang.tx_sl_them.Text = "3"
                            Press(Forms.QL_ban_hang.bt_dat_sl)
                            ' Beer set to 3, then the session ends, closing room 19.
                            Press(Forms.QL_ban_hang.bt_ketthuc)
                        End Sub)
            Dim ms As Object = Bill(program)("ms")
            program.Run(Sub()
                            ' Another room is selected before reopening, so the reopened bill must
                            ' be chosen through Re_open; index 18 is room 19.
                            Press(Forms.QL_ban_hang.bt_ban_01)
                            Forms.QL_ban_hang.mm_re_open.PerformClick()
                            Forms.Re_open.cb_ban_to.SelectedIndex = 18
                            Press(Forms.Re_open.bt_dongy)
                        End Sub)
            ' The test polls until the reopened bill is shown with its one line plus the
            ' placeholder row.
            program.WaitUntil(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text = CStr(ms) AndAlso Forms.QL_ban_hang.gr_menu_goi.RowCount = 2)
            Dim row As DataRow = Bill(program)
            Assert.Equal(1, row("trangthai"))
            ' A reopened bill is open again (trangthai 1) and marked with billhuy 1.
            Assert.Equal(1, row("billhuy"))
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "1"
                            ' Lowering by 1 leaves 2 x 20,000 = 40,000.
                            Press(main.bt_giam_sl)
                            Assert.Equal({"Bia Sài Gòn 20,000 x2 = 40,000"}, Lines(main))
                        End Sub)
            ' The removed beer is recorded in mon_delete for this bill: quantity 1 at 20,000.
            Dim history As DataRow = Rows("select * from mon_delete where ms_ban=@p0", ms).Rows(0)
            Assert.Equal("Bia Sài Gòn", history("mon"))
            Assert.Equal(1.0, history("soluong"))
            Assert.Equal(20000.0, history("tonggia"))
            ' 100 - 3 + 1 = 98 beers in stock.
            Assert.Equal(98, Stock(program, "Bia Sài Gòn"))
        End Using
    End Sub

    <Fact>
    Public Sub AtTheNextStartRoomsWithAnOpenBillLightUpAgain()
        Dim account As String
        Using program As ProgramUnderTest = OpenShop()
            ' The account is read before the first program is disposed, to log in again with it.
            account = program.Get(Function() Forms.Form1.tx_taikhoan.Text)
            StartSession(program, Forms_(program, "bt_ban_21"), "Bia Sài Gòn")
            StartSession(program, Forms_(program, "bt_ban_22"))
        End Using
        ' A second start of the program, with the open bills from the first run still in the
        ' database.
        Using program As New ProgramUnderTest()
            program.Run(Sub()
                            Forms.Form1.tx_taikhoan.Text = account
                            ' "secret1" is the password Register gives by default.
                            Forms.Form1.tx_pass.Text = "secret1"
                            Press(Forms.Form1.bt_dangnhap)
                        End Sub)
            program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Assert.Equal(24, main.bt_ban_21.BackgroundImage.Width)
                            Assert.Equal(24, main.bt_ban_22.BackgroundImage.Width)
                            ' Room 23 had no session, so it stays idle.
                            Assert.Equal(16, main.bt_ban_23.BackgroundImage.Width)
                            ' Room 21 is shown selected after login, with its beer line.
                            Assert.Equal("Phòng 21", main.lbl_banchon.Text)
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000"}, Lines(main))
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheHourChargeOfAnOpenRoomStaysRightAfterTheLedgerReloads()
        Using program As ProgramUnderTest = OpenShop()
            Dim room As Button = Forms_(program, "bt_ban_23")
            StartSession(program, room)
            ' The session has run one hour before the expense is saved.
            RunFor(program, room, 60)
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_pc.PerformClick()
                            Forms.pr_phieu_chi.tx_name.Text = "Chợ"
                            Forms.pr_phieu_chi.tx_tien.Text = "10000"
                            ' Saving an expense from pr_phieu_chi makes the main window reload its
                            ' ledger with ti_load_thuchi.
                            Press(Forms.pr_phieu_chi.bt_save_close)
                        End Sub)
            ' The test polls until the reload timer has stopped and gr_thuchi holds the new entry
            ' besides the placeholder row.
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_thuchi.Enabled AndAlso Forms.QL_ban_hang.gr_thuchi.RowCount > 1)
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_ketthuc))
            ' After the reload, ending the session still charges one hour at one of the band
            ' prices.
            Assert.Contains(CDbl(Bill(program)("tien_gio")), DayPrices)
        End Using
    End Sub
End Class
