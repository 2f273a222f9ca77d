''' <summary>The searches of menu QL Karaoke: bills, sold items and the ledger, on data made by the program.</summary>
Public Class SearchTests
    ''' <summary>Opens a session in a room, orders the items, ends it and returns its bill number.</summary>
    Private Shared Function ClosedBill(program As ProgramUnderTest, room As String, ParamArray items() As String) As String
        ' Runs on the program's UI side. The room button is looked up by name with Single, and the
        ' menu row by the item name in column 1 with First, so a missing or duplicated room or
        ' item throws instead of ordering the wrong thing.
        Return program.Get(Function()
                               Dim main As QL_ban_hang = Forms.QL_ban_hang
                               Press(CType(main.Controls.Find(room, True).Single(), Button))
                               Press(main.bt_batdau)
                               For Each item As String In items
                                   ClickRow(main.grv_menu, main.grv_menu.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = item).Index)
                               Next
                               Press(main.bt_ketthuc)
                               ' After the session ends, this label holds the closed bill's
                               ' number. That number is the key the later SQL updates and
                               ' assertions use.
                               Return main.lbl_ms_ban_chon.Text
                           End Function)
    End Function

    Private Shared Sub StartedAt(bill As String, at As DateTime)
        ' @p0 is bound to both columns, so the bill starts and ends at the same instant. That
        ' makes its place inside or outside a searched hour range exact to the second.
        Execute("update bill1 set batdau=@p0, ketthuc=@p0 where ms=@p1", at, bill)
    End Sub

    ''' <summary>The bill numbers and the total row that the main window's "Danh sách Bill" shows.</summary>
    Private Shared Function BillList(program As ProgramUnderTest) As List(Of String)
        ' A row with an empty column 0 is the grid's total row. It becomes "total " plus column 8,
        ' so one list comparison checks both the bill order and the summed amount.
        Return program.Get(Function() Forms.QL_ban_hang.grv_bill.Rows.Cast(Of DataGridViewRow)().
                               Select(Function(r) If(CStr(r.Cells(0).Value) = "", "total " & CStr(r.Cells(8).Value), CStr(r.Cells(0).Value))).ToList())
    End Function

    <Fact>
    Public Sub BillsAreFoundWithinTheHoursOfTheRangeInTheirThreeKindsWithTheirTotal()
        ' Four bills are made and then pinned to times around a 10:00 to 11:59:59 window. The
        ' bills just outside it, at 09:59:59 and 12:00, test the edges.
        Using program As ProgramUnderTest = WithRoomsAndMenu()
            Dim today As DateTime = DateTime.Today
            Dim first As String = ClosedBill(program, "bt_ban_01", "Bia Sài Gòn")
            Dim before As String = ClosedBill(program, "bt_ban_02", "Bia Sài Gòn")
            Dim last As String = ClosedBill(program, "bt_ban_03", "Trái cây")
            Dim after As String = ClosedBill(program, "bt_ban_04", "Bia Sài Gòn")
            ' Room 3's bill reopened, and room 5's cancelled.
            program.Run(Sub()
                            ' Entry 2 of the reopen list is expected to be room 3's bill. The wait
                            ' below confirms it by requiring that bill's number in the main
                            ' window.
                            Forms.QL_ban_hang.mm_re_open.PerformClick()
                            Forms.Re_open.cb_ban_to.SelectedIndex = 2
                            Press(Forms.Re_open.bt_dongy)
                        End Sub)
            ' The reopen is awaited rather than assumed, because ending the session before the
            ' bill is loaded would press a disabled button.
            program.WaitUntil(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text = last AndAlso Forms.QL_ban_hang.bt_ketthuc.Enabled)
            ' Ending the reopened session closes room 3's bill again, so it is both a normal
            ' closed bill and a reopened one.
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_ketthuc))
            Dim cancelled As String = program.Get(Function()
                                                      Press(Forms.QL_ban_hang.bt_ban_05)
                                                      Press(Forms.QL_ban_hang.bt_batdau)
                                                      ' The session is cancelled right after starting,
                                                      ' with no items, so this bill's amount is 0.
                                                      Press(Forms.QL_ban_hang.bt_huyban)
                                                      Return Forms.QL_ban_hang.lbl_ms_ban_chon.Text
                                                  End Function)
            StartedAt(first, today.AddHours(10))
            StartedAt(before, today.AddHours(10).AddSeconds(-1))
            StartedAt(last, today.AddHours(12).AddSeconds(-1))
            StartedAt(after, today.AddHours(12))
            ' 11:00 is inside the window, so only the kind filter keeps the cancelled bill out of
            ' the first two searches.
            StartedAt(cancelled, today.AddHours(11))
            Dim search As Action(Of Integer) = Sub(kind)
                                                   program.Run(Sub()
                                                                   Forms.QL_ban_hang.mm_tim_bill.PerformClick()
                                                                   Dim form As Search_bill = Forms.Search_bill
                                                                   form.cb_kind_bill.SelectedIndex = kind
                                                                   form.cb_date.Checked = True
                                                                   form.pi_1.Value = today
                                                                   form.pi_2.Value = today
                                                                   ' Hour entries 10 and 11 are expected to span
                                                                   ' 10:00:00 to 11:59:59. The asserts below bear this
                                                                   ' out: the 11:59:59 bill is found and the 12:00 bill
                                                                   ' is not.
                                                                   form.cb_gio1.SelectedIndex = 10
                                                                   form.cb_gio2.SelectedIndex = 11
                                                                   Press(form.bt_tim)
                                                               End Sub)
                                                   ' The search fills the main window's grid through
                                                   ' this timer. Reading the grid before the timer
                                                   ' stops would see stale or partial rows.
                                                   program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_bill_search.Enabled)
                                               End Sub
            search(0)
            ' Kind 0 finds the two bills inside the window, newest first. The total is 20,000 for
            ' the beer plus 150,000 for the fruit, which gives 170,000. The cancelled bill is
            ' absent even though its time qualifies.
            Assert.Equal({last, first, "total 170,000"}, BillList(program))
            search(1)
            ' Kind 1 keeps only the reopened bill, with its 150,000 fruit as the total.
            Assert.Equal({last, "total 150,000"}, BillList(program))
            search(2)
            ' Kind 2 shows the cancelled bill with a total of 0.
            Assert.Equal({cancelled, "total 0"}, BillList(program))
            ' "Xóa bill hủy" deletes the cancelled bills that this search shows.
            program.Run(Sub()
                            ' The delete button is made visible before the press, and it acts on
                            ' the results of the last search, which was of kind 2.
                            Forms.Search_bill.bt_delete_billcancel.Visible = True
                            Press(Forms.Search_bill.bt_delete_billcancel)
                        End Sub)
            ' Only the cancelled bill is removed. The closed bill from the same window remains.
            Assert.Equal(0, Rows("select * from bill1 where ms=@p0", cancelled).Rows.Count)
            Assert.Equal(1, Rows("select * from bill1 where ms=@p0", first).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SoldItemsAreSummedPerItemAndTheRemovedOnesKeptUntilDeletedAndTheReportPrints()
        Using program As ProgramUnderTest = WithRoomsAndMenu()
            Dim today As DateTime = DateTime.Today
            ' Bills start at 10:00 with a beer and fruit, at 11:00 with a beer, and at 13:00 with
            ' a beer. The 13:00 bill falls outside the 10 to 11 hour filter used for kind 0.
            StartedAt(ClosedBill(program, "bt_ban_01", "Bia Sài Gòn", "Trái cây"), today.AddHours(10))
            StartedAt(ClosedBill(program, "bt_ban_02", "Bia Sài Gòn"), today.AddHours(11))
            StartedAt(ClosedBill(program, "bt_ban_03", "Bia Sài Gòn"), today.AddHours(13))
            ' A reopened bill loses one beer: that goes to the history of removed items.
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_re_open.PerformClick()
                            Forms.Re_open.cb_ban_to.SelectedIndex = 1
                            Press(Forms.Re_open.bt_dongy)
                        End Sub)
            ' Two rows in the ordered-items grid identify the 10:00 bill, the only one with two
            ' items, as the reopened one.
            program.WaitUntil(Function() Forms.QL_ban_hang.bt_ketthuc.Enabled AndAlso Forms.QL_ban_hang.gr_menu_goi.RowCount = 2)
            program.Run(Sub()
                            ' Row 0 is the beer, per the comment above. Removing it leaves that
                            ' bill with fruit only and records the beer as removed.
                            ClickRow(Forms.QL_ban_hang.gr_menu_goi, 0)
                            Press(Forms.QL_ban_hang.bt_remove_mon_bill)
                            Press(Forms.QL_ban_hang.bt_ketthuc)
                        End Sub)
            Dim search As Action(Of Integer) = Sub(kind)
                                                   program.Run(Sub()
                                                                   Forms.QL_ban_hang.mm_search_sp_dv_da_ban.PerformClick()
                                                                   Dim form As Search_mon = Forms.Search_mon
                                                                   form.cb_kind_mon.SelectedIndex = kind
                                                                   form.cb_date.Checked = True
                                                                   form.pi_1.Value = today
                                                                   form.pi_2.Value = today
                                                                   ' Kind 0 searches 10 to 11 hours. The other kinds
                                                                   ' search hours 0 to 23, the whole day.
                                                                   form.cb_gio1.SelectedIndex = If(kind = 0, 10, 0)
                                                                   form.cb_gio2.SelectedIndex = If(kind = 0, 11, 23)
                                                                   Press(form.bt_tim)
                                                               End Sub)
                                                   program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_mon_search.Enabled)
                                               End Sub
            search(0)
            Dim lines As List(Of String) = program.Get(Function() Forms.QL_ban_hang.gr_search_mon.Rows.Cast(Of DataGridViewRow)().
                                                           Select(Function(r) CStr(r.Cells(0).Value) & " " & CStr(r.Cells(1).Value) & " " & CStr(r.Cells(2).Value)).ToList())
            ' Only the 11:00 bill's beer remains in the window. The removed beer and the 13:00
            ' beer are not counted, so the line shows a quantity of 1 at 20,000.
            Assert.Contains("Bia Sài Gòn 1 20,000", lines)
            Assert.Contains("Trái cây 1 150,000", lines)
            ' The bold total row is drawn with its sums.
            Assert.Contains("Tạm tính 2 170,000", lines)
            ' The total row's amount cell, column 2, is checked as painted in red on the grid.
            Assert.True(program.Get(Function() Drawn(Forms.QL_ban_hang.gr_search_mon, Forms.QL_ban_hang.gr_search_mon.GetCellDisplayRectangle(2, lines.IndexOf("Tạm tính 2 170,000"), False), Color.Red)))
            ' No beer line with quantity 2 appears, so neither the removed beer nor the
            ' out-of-window one was summed.
            Assert.DoesNotContain(lines, Function(l) l.StartsWith("Bia Sài Gòn 2"))
            ' The report prints on K57, K80 and A4, to the default printer.
            For Each paper As Integer In {0, 2, 3}
                Dim page As String = PrintedText(program, Sub()
                                                              Dim form As Search_mon = Forms.Search_mon
                                                              ' The printer box is expected to default to "PDF",
                                                              ' whose output PrintedText reads back as text.
                                                              Assert.Equal("PDF", form.cb_print1.Text)
                                                              form.cb_kho_giay.SelectedIndex = paper
                                                              Press(form.bt_in_ra)
                                                          End Sub)
                Assert.Contains("Bia Sài Gòn", page)
                Assert.Contains("Trái cây", page)
                Assert.Contains("150,000", page)
            Next
            search(1)
            ' Kind 1 lists removed items: just the beer. The grid's blank new-entry row is
            ' filtered out before comparing.
            Assert.Equal({"Bia Sài Gòn"}, program.Get(Function() Forms.QL_ban_hang.gr_search_mon.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()))
            program.Run(Sub()
                            Forms.Search_mon.bt_delete_moncancel.Visible = True
                            Press(Forms.Search_mon.bt_delete_moncancel)
                        End Sub)
            ' Deleting the removed-item history clears every mon_delete row of this program's
            ' company.
            Assert.Equal(0, Rows("select * from mon_delete where ms_company=@p0", Company(program)).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheLedgerIsFilteredByDatesAndKindWithItsTotalsAndLastBalance()
        Using program As ProgramUnderTest = LoggedIn()
            ' Receipts and payments are opened from different menu items. Both forms are then
            ' filled and saved the same way, with the amount also shown in the name.
            Dim voucher As Action(Of Boolean, String) = Sub(receipt, amount)
                                                             program.Run(Sub()
                                                                             Dim form As pr_phieu_chi
                                                                             If receipt Then
                                                                                 Forms.QL_ban_hang.mm_pt.PerformClick()
                                                                                 form = Forms.pr_phieu_thu
                                                                             Else
                                                                                 Forms.QL_ban_hang.mm_pc.PerformClick()
                                                                                 form = Forms.pr_phieu_chi
                                                                             End If
                                                                             form.tx_name.Text = "Khách " & amount
                                                                             form.tx_tien.Text = amount
                                                                             Press(form.bt_save_close)
                                                                         End Sub)
                                                         End Sub
            voucher(True, "500000")
            voucher(False, "120000")
            voucher(True, "80000")
            ' The voucher with the lowest ms is moved to 20:00 yesterday, so today's filter leaves
            ' only two of the three vouchers.
            Dim yesterday As Object = Rows("select ms from thuchi where ms_company=@p0 order by ms", Company(program)).Rows(0)(0)
            Execute("update thuchi set thoigian=@p0 where ms=@p1", DateTime.Today.AddDays(-1).AddHours(20), yesterday)
            Dim search As Action(Of Boolean) = Sub(onlyReceipts)
                                                   program.Run(Sub()
                                                                   Forms.QL_ban_hang.mm_search_thuchi.PerformClick()
                                                                   Dim form As Search_thuchi = Forms.Search_thuchi
                                                                   form.cb_date.Checked = True
                                                                   form.pi_1.Value = DateTime.Today
                                                                   form.pi_2.Value = DateTime.Today
                                                                   ' When checked, only receipts are kept, using entry
                                                                   ' 0 of the kind box.
                                                                   form.cb_thu_chi.Checked = onlyReceipts
                                                                   form.combx_thu_chi.SelectedIndex = 0
                                                                   Press(form.bt_tim)
                                                               End Sub)
                                                   ' As with the other searches, the grid is read only
                                                   ' after its load timer stops.
                                                   program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_thuchi_search.Enabled)
                                               End Sub
            Dim ledger As Func(Of List(Of String)) = Function() program.Get(Function() Forms.QL_ban_hang.gr_thuchi.Rows.Cast(Of DataGridViewRow)().
                                                                                Select(Function(r) String.Join("|", {0, 2, 5, 8, 9}.Select(Function(c) CStr(r.Cells(c).Value)))).ToList())
            search(False)
            Dim lines As List(Of String) = ledger()
            Assert.Equal(3, lines.Count)
            ' The balance of 460,000 equals 500,000 − 120,000 + 80,000, so it counts the voucher
            ' moved to yesterday even though that row is filtered out.
            Assert.EndsWith("|80,000|0|460,000", lines(1))
            ' In the total row, the first two columns are empty. It holds today's 80,000 of
            ' receipts, 120,000 of payments, and the last balance of 460,000.
            Assert.Equal("||80,000|120,000|460,000", lines(2))
            search(True)
            lines = ledger()
            Assert.Equal(2, lines.Count)
            ' With only receipts shown, the payment total is blank, but the last balance is still
            ' 460,000.
            Assert.Equal("||80,000||460,000", lines(1))
        End Using
    End Sub
End Class
