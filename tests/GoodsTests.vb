''' <summary>Menu items, recipes, ingredients, stock receipts and the stock alert.</summary>
Public Class GoodsTests
    ''' <summary>
    ''' Returns the index of the first row whose cell in the given column reads the text; First
    ''' throws when no row matches, which fails the test right there.
    ''' </summary>
    Private Shared Function Row(grid As DataGridView, column As Integer, text As String) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(column).Value) = text).Index
    End Function

    ''' <summary>A small picture file, as a user would choose one.</summary>
    Private Shared Function Picture() As String
        ' A GUID name in the temp folder gives each call its own path, and an 8 by 8 bitmap is
        ' enough for a readable PNG.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
        Using image As New Bitmap(8, 8)
            image.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ''' <summary>QL hàng > Nhóm nguyên liệu, then Nguyên liệu: an ingredient of a group, made when new.</summary>
    Private Shared Sub AddIngredient(program As ProgramUnderTest, name As String, loss As Double, quantity As Double, Optional group As String = "Rau củ")
        ' The group is made through Add_nhom_nl only when no row in its grid has that name in
        ' column 1; Tất cả is never made, and the ingredient form is expected to offer it already.
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_nhom_nl.PerformClick()
                        If group <> "Tất cả" AndAlso Forms.Add_nhom_nl.grv_menu_nhom.Rows.Cast(Of DataGridViewRow)().All(Function(r) CStr(r.Cells(1).Value) <> group) Then
                            Forms.Add_nhom_nl.tx_select.Text = group
                            Press(Forms.Add_nhom_nl.bt_add)
                        End If
                        ' The group form is closed before the ingredient form opens, so the next
                        ' call starts from fresh forms.
                        Forms.Add_nhom_nl.Close()
                        Forms.QL_ban_hang.mm_nl.PerformClick()
                        Dim form As Add_nl = Forms.Add_nl
                        ' FindStringExact returns -1 when no entry has that exact name, which
                        ' leaves no group selected.
                        form.cb_nhom_set.SelectedIndex = form.cb_nhom_set.FindStringExact(group)
                        form.tx_select.Text = name
                        form.tx_dvt.Text = "Gram"
                        ' Every ingredient costs 100 per unit; the stock receipt test relies on
                        ' that price, 40 units costing 4,000.
                        form.tx_gia.Text = "100"
                        ' tx_huhao holds the loss as a percentage of the quantity: a loss of 5 on
                        ' 1000 leaves 950 in stock, and 10 on 100 leaves 90.
                        form.tx_huhao.Text = loss.ToString()
                        form.tx_soluong.Text = quantity.ToString()
                        Press(form.bt_add)
                        form.Close()
                    End Sub)
    End Sub

    <Fact>
    Public Sub MenuItemsAreAddedWithAPictureChangedAndRemovedAndTheMainMenuReloads()
        Using program As ProgramUnderTest = LoggedIn()
            Dim file As String = Picture()
            ' FileToChoose is the path that bt_up_ima's file dialog is expected to return.
            program.FileToChoose = file
            ' The folder that the file dialog showed last is gone (Mono keeps it in ~/.mono/mwf_config).
            Type.GetType("System.Windows.Forms.MWFConfig, System.Windows.Forms").GetMethod("SetValue", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).
                Invoke(Nothing, {"FileDialog", "LastFolder", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())})
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                            form.tx_select.Text = "Nước suối"
                            form.tx_dvt.Text = "Chai"
                            form.tx_code.Text = "8930001"
                            form.tx_gia.Text = "10000"
                            form.tx_giasi.Text = "9000"
                            form.tx_gia_mv.Text = "5000"
                            form.tx_soluong.Text = "48"
                            Press(form.bt_up_ima)
                            Press(form.bt_add)
                            form.Close()
                        End Sub)
            ' The main menu grid is read after the form closes and polled until the new item
            ' appears.
            program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.RowCount = 1)
            Dim item As DataRow = Rows("select * from hang where ms_company=@p0", Company(program)).Rows(0)
            ' The item stores the chosen picture's full path in images.
            Assert.Equal(file, item("images"))
            Assert.Equal("8930001", item("code"))
            Assert.Equal(10000.0, item("gia"))
            Assert.Equal(9000.0, item("giasi"))
            Assert.Equal(5000.0, item("gia_mv"))
            Assert.Equal(48.0, item("soluong"))
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                            ClickRow(form.grv_hang, 0)
                            form.tx_gia.Text = "12000"
                            Press(form.bt_change)
                            form.Close()
                        End Sub)
            ' Column 6 of the main grid shows the price with a thousands separator, so the change
            ' to 12000 reads "12,000".
            program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.RowCount = 1 AndAlso CStr(Forms.QL_ban_hang.grv_menu.Rows(0).Cells(6).Value) = "12,000")
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                            ClickRow(form.grv_hang, 0)
                            Press(form.bt_remove)
                            form.Close()
                        End Sub)
            program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.RowCount = 0)
            ' Removing in the form deletes the hang row itself, not only the row in the grid.
            Assert.Equal(0, Rows("select * from hang where ms_company=@p0", Company(program)).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ABarcodeAlreadyUsedIsRefusedEvenWhenTheFirstItemsPictureIsGone()
        Using program As ProgramUnderTest = LoggedIn()
            Dim file As String = Picture()
            program.FileToChoose = file
            ' Both items use barcode 8930002, and only the first one gets a picture.
            For Each name As String In {"Nước suối", "Nước ngọt"}
                ' The first item's picture is deleted before the second add, so the refusal can
                ' only come from the barcode check, with the picture file gone.
                If name = "Nước ngọt" Then IO.File.Delete(file)
                program.Run(Sub()
                                Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                                Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                                form.tx_select.Text = name
                                form.tx_dvt.Text = "Chai"
                                form.tx_code.Text = "8930002"
                                form.tx_gia.Text = "10000"
                                If name = "Nước suối" Then Press(form.bt_up_ima)
                                Press(form.bt_add)
                                form.Close()
                            End Sub)
            Next
            ' The duplicate is refused with a message, and the database keeps the single row of
            ' the first item.
            Assert.True(program.Shown("SP dịch vụ này đã có trong kho."))
            Assert.Equal(1, Rows("select * from hang where code=@p0 and ms_company=@p1", "8930002", Company(program)).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MenuItemsAreImportedFromAnExcelSheetAndAFileThatIsNoWorkbookLeavesTheGridEmpty()
        Using program As ProgramUnderTest = LoggedIn()
            ' hang.xls: the header row and two items, one with a blank picture and barcode.
            program.FileToChoose = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hang.xls")
            ' Yes is the answer given to the question the import asks.
            program.Answer(DialogResult.Yes)
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Press(Forms.Tao_hang_moi.bt_import_excel)
                            Dim form As Hang_excel = Forms.Hang_excel
                            Press(form.bt_chon_excel)
                            ' Cells 0, 3 and 5 hold name, barcode and price, so the first item's
                            ' blank barcode shows as an empty middle part between the bars.
                            Dim shown As String() = form.grv_hang_load.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) $"{r.Cells(0).Value}|{r.Cells(3).Value}|{r.Cells(5).Value}").ToArray()
                            Assert.Equal({"Khô mực||120000", "Đậu phộng|8930005|25000"}, shown)
                            Press(form.bt_add)
                        End Sub)
            Assert.True(program.Shown("Nhập danh sách hàng thành công!"))
            program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.RowCount = 2)
            Dim items As DataTable = Rows("select name, gia, giasi, soluong from hang where ms_company=@p0 order by ms", Company(program))
            Assert.Equal({"Khô mực", "Đậu phộng"}, items.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).ToArray())
            ' gia, giasi and soluong of the first item come from the sheet's first data row:
            ' 120000, 110000 and 30.
            Assert.Equal({120000.0, 110000.0, 30.0}, {items.Rows(0)("gia"), items.Rows(0)("giasi"), items.Rows(0)("soluong")})
            ' GetTempFileName makes an empty file, which cannot be read as a workbook, and the
            ' grid is expected to stay empty.
            program.FileToChoose = IO.Path.GetTempFileName()
            program.Run(Sub()
                            Press(Forms.Hang_excel.bt_chon_excel)
                            Assert.Equal(0, Forms.Hang_excel.grv_hang_load.RowCount)
                        End Sub)
            ' Mono's own OleDb connection ended the program from its finalizer.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            program.Run(Sub() Forms.Hang_excel.Close())
        End Using
    End Sub

    <Fact>
    Public Sub IngredientsAreAddedWithTheirLossAndARecipeOrderTakesTheirStock()
        ' WithRooms supplies the rooms that the order further down is placed in.
        Using program As ProgramUnderTest = WithRooms()
            AddIngredient(program, "Khoai tây", 5, 1000)
            ' soluong is 950, the 1000 received less 5% loss, while soluongnhap keeps the full
            ' 1000.
            Dim potato As DataRow = Rows("select * from nguyenlieu where ms_company=@p0", Company(program)).Rows(0)
            Assert.Equal("Gram", potato("dvt"))
            Assert.Equal(950.0, potato("soluong"))
            Assert.Equal(1000.0, potato("soluongnhap"))
            Assert.Equal(5.0, potato("huhao"))
            ' The ingredient's nhom points at the nhomnl row named Rau củ that AddIngredient made.
            Assert.Equal("Rau củ", Scalar("select tennhom from nhomnl where msnhom=@p0", potato("nhom")))
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                            form.cb_ct.SelectedIndex = 1
                            form.tx_select.Text = "Khoai tây chiên"
                            form.tx_dvt.Text = "Đĩa"
                            form.tx_gia.Text = "40000"
                            Press(form.bt_add)
                            ' The new item is selected before the ingredient, and the recipe line
                            ' joins the selected item with the selected ingredient.
                            ClickRow(form.grv_hang, 0)
                            ClickRow(form.gr_nguyenlieu, 0)
                            ' Each dish of Khoai tây chiên takes 200 of the potato.
                            form.tx_slnl.Text = "200"
                            Press(form.bt_add_ct)
                            Assert.Equal(1, form.gr_ct.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(1).Value) = "Khoai tây"))
                            form.Close()
                        End Sub)
            program.WaitUntil(Function() Forms.QL_ban_hang.grv_menu.RowCount = 1)
            program.Run(Sub()
                            Dim main As QL_ban_hang = Forms.QL_ban_hang
                            ' Room 2 is picked and started so the order has a bill to go on.
                            Press(main.bt_ban_02)
                            Press(main.bt_batdau)
                            ClickRow(main.grv_menu, 0)
                            ClickRow(main.gr_menu_goi, 0)
                            main.tx_sl_them.Text = "2"
                            Press(main.bt_them_sl)
                        End Sub)
            ' 350 is 950 less 600: three dishes at 200 each, one from the click on the menu row
            ' and two more from the quantity button.
            Assert.Equal(350.0, Scalar("select soluong from nguyenlieu where ms=@p0", potato("ms")))
            ' Changing the recipe line changes what the next order takes.
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_tao_hang_moi.PerformClick()
                            Dim form As Tao_hang_moi = Forms.Tao_hang_moi
                            ClickRow(form.grv_hang, 0)
                            ' Row 0 of gr_ct is the item's only recipe line.
                            ClickRow(form.gr_ct, 0)
                            form.tx_slnl.Text = "100"
                            Press(form.bt_change_ct)
                            form.Close()
                            ' bt_giam_sl takes back the 2 still in tx_sl_them at the new 100 per
                            ' dish: 350 plus 200 gives 550, so the returned stock follows the
                            ' current recipe, not the one used when ordering.
                            Press(Forms.QL_ban_hang.bt_giam_sl)
                        End Sub)
            Assert.Equal(100.0, Scalar("select soluongnl from congthuc where msnl=@p0", potato("ms")))
            Assert.Equal(550.0, Scalar("select soluong from nguyenlieu where ms=@p0", potato("ms")))
        End Using
    End Sub

    <Fact>
    Public Sub AStockReceiptRaisesStockNetOfLossPrintsAndItsCancelTakesItBack()
        Using program As ProgramUnderTest = LoggedIn()
            ' Cà chua has no loss and sits in Tất cả; Hành loses 10%, so 100 of each leaves 100
            ' and 90 in stock.
            AddIngredient(program, "Cà chua", 0, 100, "Tất cả")
            AddIngredient(program, "Hành", 10, 100)
            ' A menu item with 50 in stock, used by the receipt of menu items further down.
            AddItem(program, "Bia Sài Gòn", 20000, 50)
            ' The list opens with the ingredients of every group.
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_nhapkho_nl.PerformClick()
                            Dim form As Nhap_kho_nl = Forms.Nhap_kho_nl
                            For Each name As String In {"Cà chua", "Hành"}
                                ' A double click adds the ingredient to grv_bill, where its name
                                ' sits in column 2; the single click then selects that line for
                                ' the quantity.
                                ClickRow(form.grv_hang, Row(form.grv_hang, 1, name), twice:=True)
                                ClickRow(form.grv_bill, Row(form.grv_bill, 2, name))
                                form.tx_sl_them.Text = "40"
                                ' bt_dat_sl sets the selected line's quantity to the typed 40.
                                Press(form.bt_dat_sl)
                            Next
                            form.tx_name.Text = "Chợ Bến Thành"
                            Press(form.bt_creat_bill)
                        End Sub)
            Dim receipt As DataRow = Rows("select * from nhap where ms_company=@p0", Company(program)).Rows(0)
            ' Two lines of 40 units at 100 each: 4,000 plus 4,000 gives 8000.
            Assert.Equal(8000.0, receipt("tongtien"))
            Assert.Equal(2, Rows("select * from nhap_detail where ms_bill=@p0", receipt("ms")).Rows.Count)
            ' Cà chua rises by the full 40 to 140, and Hành by 40 less 10%, that is 36, to 126.
            Assert.Equal(140.0, Scalar("select soluong from nguyenlieu where name=@p0 and ms_company=@p1", "Cà chua", Company(program)))
            Assert.Equal(90 + 36.0, Scalar("select soluong from nguyenlieu where name=@p0 and ms_company=@p1", "Hành", Company(program)))
            ' The print button's page is captured as text, and both line amounts, the total and
            ' the supplier must appear on it.
            Dim page As String = PrintedText(program, Sub() Press(Forms.Nhap_kho_nl.bt_print_xuat_kho))
            For Each expected As String In {"Cà chua", "Hành", "4,000", "8,000", "Chợ Bến Thành"}
                Assert.Contains(expected, page)
            Next
            ' Reopened from the list of receipts and cancelled, it takes the stock back out.
            program.Run(Sub()
                            Forms.Nhap_kho_nl.Close()
                            Dim list As DataGridView = Forms.QL_ban_hang.gr_nhapkho
                            ' The receipt is found in the main list by its ms in column 0 and
                            ' opened with a double click, which loads both its lines.
                            ClickRow(list, Row(list, 0, CStr(receipt("ms"))), twice:=True)
                            Assert.Equal(2, Forms.Nhap_kho_nl.grv_bill.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
                            Press(Forms.Nhap_kho_nl.bt_remove_bill)
                            ' The list goes back to the ingredients with their received quantities.
                            Dim listed As String() = Forms.Nhap_kho_nl.grv_hang.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells(1).Value}={r.Cells(4).Value}").ToArray()
                            ' Column 4 shows each ingredient's received quantity, still 100 for
                            ' both after the cancelled receipt.
                            Assert.Equal({"Cà chua=100", "Hành=100"}, listed)
                            Forms.Nhap_kho_nl.Close()
                        End Sub)
            Assert.True(program.Shown("Hủy thành công!"))
            ' Cancelling takes out exactly what the receipt put in: 140 back to 100 and 126 back
            ' to 90.
            Assert.Equal(100.0, Scalar("select soluong from nguyenlieu where name=@p0 and ms_company=@p1", "Cà chua", Company(program)))
            Assert.Equal(90.0, Scalar("select soluong from nguyenlieu where name=@p0 and ms_company=@p1", "Hành", Company(program)))
            ' A receipt of menu items raises and, cancelled, lowers their own stock.
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_nhapkho_nl.PerformClick()
                            Dim form As Nhap_kho_nl = Forms.Nhap_kho_nl
                            ' Index 1 of cb_kind_nl switches the list to menu items once bt_tim is
                            ' pressed.
                            form.cb_kind_nl.SelectedIndex = 1
                            Press(form.bt_tim)
                            ClickRow(form.grv_hang, Row(form.grv_hang, 1, "Bia Sài Gòn"), twice:=True)
                            ClickRow(form.grv_bill, 0)
                            form.tx_sl_them.Text = "24"
                            Press(form.bt_dat_sl)
                            ' "+" 6 and "-" 2 make it 28.
                            form.tx_sl_them.Text = "6"
                            Press(form.bt_them_sl)
                            form.tx_sl_them.Text = "2"
                            Press(form.bt_giam_sl)
                            Press(form.bt_creat_bill)
                            ' 50 in stock plus the 28 received gives 78.
                            Assert.Equal(78.0, Scalar("select soluong from hang where name=@p0 and ms_company=@p1", "Bia Sài Gòn", Company(program)))
                            Press(form.bt_remove_bill)
                        End Sub)
            ' The cancel brings the stock back to 50 and deletes the nhap row as well.
            Assert.Equal(50.0, Scalar("select soluong from hang where name=@p0 and ms_company=@p1", "Bia Sài Gòn", Company(program)))
            Assert.Equal(0, Rows("select * from nhap where ms_company=@p0", Company(program)).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheReceiptListIsFilteredByDatesAndTheStockAlertColoursTheMenu()
        Using program As ProgramUnderTest = LoggedIn()
            ' Stocks of 500, 3 and 30 fall above, below and between the alert limits of 100 and 10
            ' set later.
            AddItem(program, "Bia Sài Gòn", 20000, 500)
            AddItem(program, "Khăn lạnh", 2000, 3)
            AddItem(program, "Đậu phộng", 15000, 30)
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_nhapkho_nl.PerformClick()
                            Dim form As Nhap_kho_nl = Forms.Nhap_kho_nl
                            form.cb_kind_nl.SelectedIndex = 1
                            Press(form.bt_tim)
                            ClickRow(form.grv_hang, Row(form.grv_hang, 1, "Khăn lạnh"), twice:=True)
                            ' The receipt is created with the line as added, dated today.
                            Press(form.bt_creat_bill)
                            form.Close()
                        End Sub)
            Dim ms As String = CStr(Rows("select ms from nhap where ms_company=@p0", Company(program)).Rows(0)(0))
            ' listed checks whether the main receipt list holds that receipt's ms in column 0.
            Dim listed As Func(Of Boolean) = Function() Forms.QL_ban_hang.gr_nhapkho.Rows.Cast(Of DataGridViewRow)().Any(Function(r) CStr(r.Cells(0).Value) = ms)
            ' Day 0 filters on today and must list the receipt; day 1 filters on tomorrow only and
            ' must not.
            For Each days As Integer In {0, 1}
                program.Run(Sub()
                                Forms.QL_ban_hang.mm_loc_nhapkho.PerformClick()
                                Dim search As Search_nhapkho = Forms.Search_nhapkho
                                search.cb_date.Checked = True
                                search.pi_1.Value = DateTime.Today.AddDays(days)
                                search.pi_2.Value = DateTime.Today.AddDays(days)
                                Press(search.bt_tim)
                                search.Close()
                            End Sub)
                ' The list is read only once ti_load_nhapkho is no longer enabled.
                program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_load_nhapkho.Enabled)
                Assert.Equal(days = 0, program.Get(listed))
            Next
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_alert_sl_hang.PerformClick()
                            Forms.Set_alert_sl_hang.tx_full.Text = "100"
                            Forms.Set_alert_sl_hang.tx_empty.Text = "10"
                            Press(Forms.Set_alert_sl_hang.bt_changeinfo)
                            Forms.Set_alert_sl_hang.Close()
                        End Sub)
            ' The colours are read only once ti_alert_hang is no longer enabled.
            program.WaitUntil(Function() Not Forms.QL_ban_hang.ti_alert_hang.Enabled)
            program.Run(Sub()
                            Dim menu As DataGridView = Forms.QL_ban_hang.grv_menu
                            ' 500 is above the full mark of 100, so the row is green; 3 is below
                            ' the empty mark of 10, so red; 30 lies between and gets no colour.
                            Assert.Equal(Color.Green, menu.Rows(Row(menu, 1, "Bia Sài Gòn")).DefaultCellStyle.ForeColor)
                            Assert.Equal(Color.Red, menu.Rows(Row(menu, 1, "Khăn lạnh")).DefaultCellStyle.ForeColor)
                            Assert.True(menu.Rows(Row(menu, 1, "Đậu phộng")).DefaultCellStyle.ForeColor.IsEmpty)
                        End Sub)
        End Using
    End Sub
End Class
