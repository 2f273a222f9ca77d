''' <summary>The forms that the main window opens and the first commit lacked.</summary>
Public Class FormTests
    Private Shared Function Groups(grid As DataGridView) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToList()
    End Function

    <Fact>
    Public Sub ProductGroupsAreAddedRenamedAndRemovedWithTatCaOutOfReach()
        ' The group form's own grid never lists Tất cả, but the main window's grid lists it first,
        ' so each change made in the form is checked in both grids.
        Using program As ProgramUnderTest = LoggedIn()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_them_nhom.PerformClick()
                            Dim form As Them_nhom_hang = Forms.Them_nhom_hang
                            Assert.Empty(Groups(form.grv_menu_nhom))
                            form.tx_select.Text = "Đồ uống"
                            Press(form.bt_add)
                            Assert.Equal({"Đồ uống"}, Groups(form.grv_menu_nhom))
                        End Sub)
            ' The main window's grid is read outside the Run block and polled until it shows Tất
            ' cả followed by the new group in that order.
            program.WaitUntil(Function() Groups(Forms.QL_ban_hang.grv_menu_nhom).SequenceEqual({"Tất cả", "Đồ uống"}))
            program.Run(Sub()
                            Dim form As Them_nhom_hang = Forms.Them_nhom_hang
                            ' Row 0 is the only group the form lists, and selecting it gives the
                            ' following rename its target.
                            ClickRow(form.grv_menu_nhom, 0)
                            form.tx_select.Text = "Nước uống"
                            Press(form.bt_change)
                        End Sub)
            program.WaitUntil(Function() Groups(Forms.QL_ban_hang.grv_menu_nhom).SequenceEqual({"Tất cả", "Nước uống"}))
            program.Run(Sub()
                            Dim form As Them_nhom_hang = Forms.Them_nhom_hang
                            ' The renamed group is still the only row, so row 0 again selects it,
                            ' this time for removal.
                            ClickRow(form.grv_menu_nhom, 0)
                            Press(form.bt_remove)
                            Assert.Empty(Groups(form.grv_menu_nhom))
                            ' With no row left to select, the rename button is expected to be off.
                            Assert.False(form.bt_change.Enabled)
                        End Sub)
            program.WaitUntil(Function() Groups(Forms.QL_ban_hang.grv_menu_nhom).SequenceEqual({"Tất cả"}))
            ' One nhomhang row stays for the company after the only added group is removed,
            ' matching the single Tất cả entry the main grid still lists.
            Assert.Equal(1, Rows("select * from nhomhang where ms_company=@p0", Company(program)).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AReceiptVoucherSavesItsAmountAndRaisesTheBalanceThenTheLedgerShowsIt()
        Using program As ProgramUnderTest = LoggedIn()
            program.Run(Sub()
                            ' An expense of 30000 is saved first, so the receipt's balance can be
                            ' seen to build on an earlier entry.
                            Forms.QL_ban_hang.mm_pc.PerformClick()
                            Forms.pr_phieu_chi.tx_name.Text = "Chợ Hàn"
                            Forms.pr_phieu_chi.tx_tien.Text = "30000"
                            Press(Forms.pr_phieu_chi.bt_save_close)
                            Forms.QL_ban_hang.mm_pt.PerformClick()
                            ' Opening the receipt form hides the main window, and pressing
                            ' bt_in_don on the receipt is expected to show it again.
                            Assert.False(Forms.QL_ban_hang.Visible)
                            Dim receipt As pr_phieu_thu = Forms.pr_phieu_thu
                            Assert.Equal("PHIẾU THU", receipt.Label7.Text)
                            receipt.tx_name.Text = "Anh Bình"
                            receipt.tx_diachi.Text = "5 Lê Lợi"
                            receipt.tx_dt.Text = "0905111222"
                            receipt.tx_diengiai.Text = "Đặt cọc tiệc"
                            receipt.tx_tien.Text = "200000"
                            Press(receipt.bt_in_don)
                            Assert.True(Forms.QL_ban_hang.Visible)
                        End Sub)
            ' order by ms desc puts the newest thuchi row first, which is the receipt rather than
            ' the earlier expense.
            Dim row As DataRow = Rows("select * from thuchi where ms_company=@p0 order by ms desc", Company(program)).Rows(0)
            ' kind 0 marks the row as a receipt; the amount lands in thu_thanhtien while
            ' chi_thanhtien stays 0.
            Assert.Equal(0, row("kind"))
            Assert.Equal(200000.0, row("thu_thanhtien"))
            Assert.Equal(0.0, row("chi_thanhtien"))
            ' ton is the running balance: 200000 received less the 30000 spent before it gives
            ' 170000.
            Assert.Equal(170000.0, row("ton"))
            Assert.Equal("Đặt cọc tiệc", row("diengiai"))
            ' The ledger tab lists it; a click on its row shows it as the receipt it was.
            program.WaitUntil(Function() Forms.QL_ban_hang.gr_thuchi.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(0).Value) = CStr(row("ms"))))
            program.Run(Sub()
                            Dim ledger As DataGridView = Forms.QL_ban_hang.gr_thuchi
                            ' The ledger row is found by its ms in cell 0 rather than by position,
                            ' since other rows may come before it.
                            ClickRow(ledger, ledger.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = CStr(row("ms"))).Index)
                            Dim shown As Show_thuchi = Forms.Show_thuchi
                            Assert.True(shown.Visible)
                            Assert.Equal("PHIẾU THU", shown.Label7.Text)
                            Assert.Equal("Anh Bình", shown.tx_name.Text)
                            Assert.Equal("5 Lê Lợi", shown.tx_diachi.Text)
                            Assert.Equal("0905111222", shown.tx_dt.Text)
                            Assert.Equal("Đặt cọc tiệc", shown.tx_diengiai.Text)
                            ' The shown voucher formats the stored 200000 with a thousands
                            ' separator as "200,000".
                            Assert.Equal("200,000", shown.tx_tien.Text)
                            ' Label22 is expected to carry the account name typed into the login
                            ' form.
                            Assert.Equal(Forms.Form1.tx_name_login.Text, shown.Label22.Text)
                            ' The reopened voucher can only be viewed: the amount is read-only and
                            ' there is no save button.
                            Assert.True(shown.tx_tien.ReadOnly)
                            Assert.False(shown.bt_save_close.Visible)
                        End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TheAccountInformationShowsTheLoggedInAccount()
        Using program As ProgramUnderTest = LoggedIn()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_info_account.PerformClick()
                            Dim info As Info_account = Forms.Info_account
                            Assert.Equal(Forms.Form1.tx_taikhoan.Text, info.lbl_taikhoan.Text)
                            ' The name, role and karaoke labels are all built from the login
                            ' account name, so this test holds for whichever account LoggedIn
                            ' uses.
                            Assert.Equal("Chủ " & Forms.Form1.tx_taikhoan.Text, info.lbl_name.Text)
                            Assert.Equal("Quản trị", info.lbl_quyen.Text)
                            Assert.Equal("Karaoke " & Forms.Form1.tx_taikhoan.Text, info.lbl_karaoke.Text)
                            ' The limit date is eight days from today while the count label reads
                            ' 7 ngày; both are checked exactly as the form shows them.
                            Assert.Equal(DateTime.Today.AddDays(8).ToString("dd/MM/yyyy"), info.lbl_datelimit.Text)
                            Assert.Equal("7 ngày", info.lbl_numberlimit.Text)
                        End Sub)
        End Using
    End Sub
End Class
