''' <summary>The print jobs, read back from the PDF that the printer stand-in makes of each page.</summary>
Public Class PrintTests
    ''' <summary>Cài đặt > Khổ giấy in hóa đơn: the paper (0 K57, 1 A5, 2 K80) and, when named, the first printer.</summary>
    Private Shared Sub SetPrint(program As ProgramUnderTest, paper As Integer, Optional printer As String = Nothing)
        ' The paper and printer are chosen on the program's thread, then bt_change saves them and
        ' the window is closed, so later steps print with the new choice.
        program.Run(Sub()
                        Forms.QL_ban_hang.mm_print.PerformClick()
                        Dim settings As Set_print = Forms.Set_print
                        settings.cb_kho_giay.SelectedIndex = paper
                        ' Without a printer name the printer list is left as it is, and only the
                        ' paper changes.
                        If printer IsNot Nothing Then settings.cb_print1.SelectedItem = printer
                        Press(settings.bt_change)
                        settings.Close()
                    End Sub)
    End Sub

    ''' <summary>A session of one hour in room 3 with two beers and a fruit plate; the customer gives 500.</summary>
    Private Shared Sub Session(program As ProgramUnderTest)
        ' The room is selected before bt_batdau, so the session opens on room 3.
        program.Run(Sub()
                        Dim main As QL_ban_hang = Forms.QL_ban_hang
                        Press(main.bt_ban_03)
                        Press(main.bt_batdau)
                        For Each item As String In {"Bia Sài Gòn", "Trái cây"}
                            ' Each item is found by its name in column 1 of the menu grid and
                            ' ordered once; First throws if the menu lacks it.
                            ClickRow(main.grv_menu, main.grv_menu.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = item).Index)
                        Next
                        ' The first bill line is the beer ordered first; setting it to 2 makes 2 x
                        ' 20,000 = 40,000, so the bill holds 40,000 + 150,000 in items.
                        ClickRow(main.gr_menu_goi, 0)
                        main.tx_sl_them.Text = "2"
                        Press(main.bt_dat_sl)
                    End Sub)
        ' The bill1 row is found by the text of lbl_ms_ban_chon, which is read on the program's
        ' thread.
        Dim ms As String = program.Get(Function() Forms.QL_ban_hang.lbl_ms_ban_chon.Text)
        ' Moving batdau back 60 minutes makes the session one hour long, giving the printed
        ' "60,000 x 1giờ0" and a total of 40,000 + 150,000 + 60,000 = 250,000.
        Execute("update bill1 set batdau=@p0 where ms=@p1", DateTime.Now.AddMinutes(-60), ms)
        program.Run(Sub()
                        ' Selecting the room again makes the screen read the moved start and work
                        ' out the hour charge anew.
                        Press(Forms.QL_ban_hang.bt_ban_03)
                        ' The amount given is typed in thousands: "500" prints as 500,000, so the
                        ' change is 500,000 - 250,000 = 250,000.
                        Forms.QL_ban_hang.tx_kh_dua.Text = "500"
                    End Sub)
    End Sub

    <Fact>
    Public Sub TheBillPrintsOnK57WithTheHeaderTheLinesTheHourChargeTheTotalAndTheChange()
        ' SetPrint is not called here, so the bill uses the paper a new karaoke starts with, which
        ' this test expects to be K57.
        Using program As ProgramUnderTest = WithRoomsAndMenu()
            Session(program)
            Dim account As String = program.Get(Function() Forms.Form1.tx_taikhoan.Text)
            Dim page As String = PrintedText(program, Sub() Press(Forms.QL_ban_hang.bt_xuat_phieu_in))
            For Each expected As String In {"Karaoke " & account, "12 Trần Phú", "PHIẾU THANH TOÁN", "Phòng 03", "Bia Sài Gòn", "40,000", "Trái cây", "150,000", "Tiền giờ", "60,000 x 1giờ0", "Tổng", "250,000 VN", "Khách", "500,000 VN", "Thối lại"}
                Assert.Contains(expected, page)
            Next
            ' The change must follow its label on the same laid-out line.
            Assert.Matches("Thối lại\s+250,000 VN", page)
            ' Only K80 gets a price column, so on K57 no "Giá " heading may appear.
            Assert.DoesNotContain("Giá ", page)
        End Using
    End Sub

    <Fact>
    Public Sub OnK80TheBillHasItsPriceColumnAndOnA5ThePreviewPrintsIt()
        Using program As ProgramUnderTest = WithRoomsAndMenu()
            ' Index 2 is K80.
            SetPrint(program, 2)
            Session(program)
            ' bt_tong_tien prints the provisional bill, headed "PHIẾU TẠM TÍNH".
            Dim page As String = PrintedText(program, Sub() Press(Forms.QL_ban_hang.bt_tong_tien))
            Assert.Contains("PHIẾU TẠM TÍNH", page)
            Assert.Contains("Giá", page)
            ' 20,000 is the beer's unit price, which only the price column shows; the beer's line
            ' total is 40,000.
            Assert.Contains("20,000", page)
            Assert.Contains("250,000", page)
            ' On A5, bt_xuat_phieu_in opens the pr_hoa_don preview instead of printing, so it runs
            ' outside PrintedText, which would otherwise wait for a PDF.
            SetPrint(program, 1)
            program.Run(Sub() Press(Forms.QL_ban_hang.bt_xuat_phieu_in))
            program.Run(Sub() Assert.True(Forms.pr_hoa_don.Visible))
            page = PrintedText(program, Sub() Press(Forms.pr_hoa_don.bt_in_don))
            For Each expected As String In {"PHIẾU THANH TOÁN", "Bia Sài Gòn", "40,000", "Trái cây", "150,000", "Tổng tiền thanh toán", "250,000 VN"}
                Assert.Contains(expected, page)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SetPrintListsThePrintersAndTheBillGoesToTheNamedOneOrToTheDefault()
        Using program As ProgramUnderTest = WithRoomsAndMenu()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_print.PerformClick()
                            Assert.Contains("PDF", Forms.Set_print.cb_print1.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
                            Assert.Contains("PDF2", Forms.Set_print.cb_print1.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
                            Forms.Set_print.Close()
                        End Sub)
            ' The completed jobs are taken before anything prints, so each Except below leaves
            ' only the jobs this test added.
            Dim named() As String = CompletedJobs("PDF2")
            Dim byDefault() As String = CompletedJobs("PDF")
            Session(program)
            ' No printer has been named yet, so this bill should go to the default queue.
            PrintedPdf(program, Sub() Press(Forms.QL_ban_hang.bt_tong_tien))
            ' Exactly one new job on PDF; its name is kept to check later that PDF got nothing
            ' more.
            Dim printed As String = Assert.Single(CompletedJobs("PDF").Except(byDefault))
            SetPrint(program, 0, "PDF2")
            ' The named printer is stored in set_print.print1 for this company.
            Assert.Equal("PDF2", Scalar("select print1 from set_print where ms_company=@p0", Company(program)))
            PrintedPdf(program, Sub() Press(Forms.QL_ban_hang.bt_xuat_phieu_in))
            Assert.Single(CompletedJobs("PDF2").Except(named))
            ' PDF still has only its first new job, so the second bill went to PDF2 alone.
            Assert.Equal({printed}, CompletedJobs("PDF").Except(byDefault))
        End Using
    End Sub

    <Fact>
    Public Sub ThePaymentVoucherIsSavedAndPrintedAsShownAndTheMainWindowComesBack()
        Using program As ProgramUnderTest = LoggedIn()
            program.Run(Sub()
                            Forms.QL_ban_hang.mm_pc.PerformClick()
                            Dim voucher As pr_phieu_chi = Forms.pr_phieu_chi
                            voucher.tx_name.Text = "Điện lực"
                            voucher.tx_diengiai.Text = "Tiền điện tháng 12"
                            ' With no amount nothing is saved, so nothing prints and the voucher stays open.
                            Press(voucher.bt_in_don)
                            ' The voucher is still open, as nothing was saved.
                            Assert.True(voucher.Visible)
                            voucher.tx_tien.Text = "1500000"
                        End Sub)
            Thread.Sleep(1500)
            Dim pdf As String = PrintedPdf(program, Sub() Press(Forms.pr_phieu_chi.bt_in_don))
            program.Run(Sub() Assert.True(Forms.QL_ban_hang.Visible))
            ' The new company has this one entry in thuchi, so row 0 is the voucher just saved.
            Dim row As DataRow = Rows("select * from thuchi where ms_company=@p0", Company(program)).Rows(0)
            Assert.Equal(1, row("kind"))
            Assert.Equal(1500000.0, row("chi_thanhtien"))
            ' ton holds the negative of the amount for this company's only entry.
            Assert.Equal(-1500000.0, row("ton"))
            ' The page is the picture of the voucher on screen: not blank.
            Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
            IO.Directory.CreateDirectory(folder)
            ' pdfimages writes each picture embedded in the PDF as a PNG; the page is one picture,
            ' so Single expects exactly one file.
            Run("pdfimages", "-png """ & pdf & """ """ & IO.Path.Combine(folder, "page") & """")
            Using picture As New Bitmap(IO.Directory.GetFiles(folder, "*.png").Single())
                Dim dark As Integer = 0
                ' Every third pixel in each direction is sampled to keep the scan short.
                For x As Integer = 0 To picture.Width - 1 Step 3
                    For y As Integer = 0 To picture.Height - 1 Step 3
                        If picture.GetPixel(x, y).GetBrightness() < 0.5 Then dark += 1
                    Next
                Next
                ' The divisor is the integer sample count: a 300 x 600 picture samples 100 x 200 =
                ' 20,000 pixels, and 1,000 dark ones give a share of 0.05.
                Dim share As Double = dark / ((picture.Width \ 3) * (picture.Height \ 3))
                ' Between 0.5% and 60% dark: the page has content but is not filled in.
                Assert.InRange(share, 0.005, 0.6)
            End Using
        End Using
    End Sub
End Class
