''' <summary>The sales screen: rooms, sessions, orders, hour charges and bills.</summary>
Public Class SalesTests
    Private Shared ReadOnly DayBands(,) As Integer = {{0, 0}, {12, 0}, {18, 0}, {22, 0}, {23, 59}}
    Private Shared ReadOnly DayPrices() As Double = {60000, 80000, 100000, 120000}

    ''' <summary>Logs in to a new karaoke with rooms, a room type and two menu items.</summary>
    Private Shared Function OpenShop() As ProgramUnderTest
        Dim program As ProgramUnderTest = LoggedIn()
        DeclareRooms(program, DayBands, DayPrices)
        AddItem(program, "Bia Sài Gòn", 20000, 100)
        AddItem(program, "Trái cây", 150000, 10)
        Return program
    End Function

    ''' <summary>The bill lines on "Chi tiết phòng": item, unit price, quantity, line total.</summary>
    Private Shared Function Lines(main As QL_ban_hang) As List(Of String)
        Return main.gr_menu_goi.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(3).Value) & " " & CStr(r.Cells(5).FormattedValue) & " x" & CStr(r.Cells(6).FormattedValue) & " = " & CStr(r.Cells(7).FormattedValue)).ToList()
    End Function

    Private Shared Function MenuRow(main As QL_ban_hang, name As String) As Integer
        Return main.grv_menu.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = name).Index
    End Function

    ''' <summary>Selects a room and starts a session with the given items ordered once each.</summary>
    Private Shared Sub StartSession(program As ProgramUnderTest, room As Button, ParamArray items() As String)
        program.Run(Sub()
                        Dim main As QL_ban_hang = Forms.QL_ban_hang
                        Press(room)
                        Press(main.bt_batdau)
                        For Each item As String In items
                            ClickRow(main.grv_menu, MenuRow(main, item))
                        Next
                    End Sub)
    End Sub

    Private Shared Function Stock(name As String) As Double
        Return CDbl(Scalar("select soluong from hang where name=@p0 and ms_company=@p1", name, CompanyOf()))
    End Function

    Private Shared Function CompanyOf() As Object
        Return lastCompany
    End Function

    Private Shared lastCompany As Object

    Private Shared Function Bill(program As ProgramUnderTest) As DataRow
        Dim ms As String = program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
        Return Rows("select * from bill1 where ms=@p0", ms).Rows(0)
    End Function

    Private Shared Function Opened() As ProgramUnderTest
        Dim program As ProgramUnderTest = OpenShop()
        lastCompany = program.Get(Function() Forms.Form1.tx_ms_company.Text)
        Return program
    End Function

    <Fact>
    Public Sub SelectingARoomShowsItsOpenBillAndAnEmptyRoomShowsNothing()
        Using program As ProgramUnderTest = Opened()
            StartSession(program, Forms_(program, "bt_ban_03"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            Press(main.bt_ban_05)
                            Assert.Equal("Phòng 05", main.lbl_banchon.Text)
                            Assert.Empty(Lines(main))
                            Assert.Equal("0", main.tx_tong_tien.Text)
                            Assert.True(main.bt_batdau.Enabled)
                            Press(main.bt_ban_03)
                            Assert.Equal("Phòng 03", main.lbl_banchon.Text)
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(main))
                            Assert.Equal("170,000", main.tx_tien_thuc_don.Text)
                            Assert.Equal("170,000", main.tx_tong_tien.Text)
                            Assert.False(main.bt_batdau.Enabled)
                        End Sub)
        End Using
    End Sub

    ''' <summary>Finds a control of the main window by name, on the program's thread.</summary>
    Private Shared Function Forms_(program As ProgramUnderTest, name As String) As Button
        Return program.Get(Function() CType(Forms.QL_ban_hang.Controls.Find(name, True).Single(), Button))
    End Function

    <Fact>
    Public Sub StartingASessionOpensABillForTheRoomAndLightsItUp()
        Using program As ProgramUnderTest = Opened()
            StartSession(program, Forms_(program, "bt_ban_07"))
            Dim row As DataRow = Bill(program)
            Assert.Equal(1, row("trangthai"))
            Assert.Equal(7, row("vt_ban"))
            Assert.Equal("Phòng 07", row("name_ban"))
            Assert.Equal(0, row("billhuy"))
            program.Run(Sub()
                            Assert.Equal(24, Forms.QL_ban_hang.bt_ban_07.BackgroundImage.Width)
                            Assert.Equal(16, Forms.QL_ban_hang.bt_ban_08.BackgroundImage.Width)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OrderingAddsABillLineTakesStockAndRefusesAnItemAlreadyOnTheBill()
        Using program As ProgramUnderTest = Opened()
            StartSession(program, Forms_(program, "bt_ban_02"), "Bia Sài Gòn")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.grv_menu, MenuRow(main, "Bia Sài Gòn"))
                            ClickRow(main.grv_menu, MenuRow(main, "Trái cây"))
                            Assert.Equal({"Bia Sài Gòn 20,000 x1 = 20,000", "Trái cây 150,000 x1 = 150,000"}, Lines(main))
                        End Sub)
            Assert.True(program.Shown("Đã có trong danh sách gọi"))
            Assert.Equal(99, Stock("Bia Sài Gòn"))
            Assert.Equal(9, Stock("Trái cây"))
            Assert.Equal(2, Rows("select * from bill_detail1 where ms_ban=@p0", Bill(program)("ms")).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub WithOneMenuItemThemVaoBanAddsThatItem()
        Using program As ProgramUnderTest = LoggedIn()
            DeclareRooms(program, DayBands, DayPrices)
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
        Using program As ProgramUnderTest = Opened()
            StartSession(program, Forms_(program, "bt_ban_04"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "5"
                            Press(main.bt_dat_sl)
                            Assert.Equal("Bia Sài Gòn 20,000 x5 = 100,000", Lines(main)(0))
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "2"
                            Press(main.bt_them_sl)
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "3"
                            Press(main.bt_giam_sl)
                            Assert.Equal("Bia Sài Gòn 20,000 x4 = 80,000", Lines(main)(0))
                            Assert.Equal("230,000", main.tx_tong_tien.Text)
                        End Sub)
            Assert.Equal(96, Stock("Bia Sài Gòn"))
            ' The keypad: 1 then 2 and "Đặt" sets twelve.
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            Press(main.tx_sl_them)
                            Press(Forms.Set_sl.bt_1)
                            Press(Forms.Set_sl.bt_2)
                            Press(Forms.Set_sl.bt_ok)
                            Assert.Equal("Bia Sài Gòn 20,000 x12 = 240,000", Lines(main)(0))
                            ClickRow(main.gr_menu_goi, 1)
                            Press(main.bt_remove_mon_bill)
                            Assert.Equal({"Bia Sài Gòn 20,000 x12 = 240,000"}, Lines(main))
                        End Sub)
            Assert.Equal(88, Stock("Bia Sài Gòn"))
            Assert.Equal(10, Stock("Trái cây"))
        End Using
    End Sub

    <Fact>
    Public Sub ChangingALineUnitPriceChangesItsTotal()
        Using program As ProgramUnderTest = Opened()
            StartSession(program, Forms_(program, "bt_ban_06"), "Bia Sài Gòn", "Trái cây")
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ClickRow(main.gr_menu_goi, 0)
                            main.gr_menu_goi.Rows(0).Cells(5).Value = "25000"
                            Dim grid As DataGridView = main.gr_menu_goi
                            grid.GetType().GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(5, 0)})
                            Assert.Equal("Bia Sài Gòn 25,000 x1 = 25,000", Lines(main)(0))
                            Assert.Equal("175,000", main.tx_tong_tien.Text)
                        End Sub)
            Assert.Equal(25000, CDbl(Scalar("select dongia from bill_detail1 where mon=@p0 and ms_ban=@p1", "Bia Sài Gòn", Bill(program)("ms"))))
        End Using
    End Sub
End Class
