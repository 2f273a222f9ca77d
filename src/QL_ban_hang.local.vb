' Prints the current bill and loads the data that printing and the table and bill views rely on.
' in_bill chooses its path from Form1.tx_pr_paper: "0" or "2" sends the bill straight to
' print_now_k57 or print_now_k80, and any other value fills the pr_hoa_don form from gr_menu_goi
' and the bill totals. Load_set_print copies the stored set_print row into the same Form1 text
' boxes that in_bill reads, so it must run first for the stored settings to take effect.
' turn_on_start re-marks tables that have open bills, and two timers each run a search load once
' per start.
Imports System.Data.SqlClient

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------
    '------------------------------------------------------------------------


    Private Sub in_bill()
        Try
            ' Both "0" and "2" take the direct-print path; the inner check at the next If then
            ' picks the document.
            If Form1.tx_pr_paper.Text = "0" Or Form1.tx_pr_paper.Text = "2" Then
                Dim paper_size As New PaperSize("K57 (210 x 57 mm)", 210, 57)
                Dim paper_margin As New System.Drawing.Printing.PageSettings
                ' PageSettings margins are in hundredths of an inch, so this gives a 0.05 inch top
                ' and left margin.
                paper_margin.Margins.Top = 5 : paper_margin.Margins.Left = 5
                ' An empty tx_pr_1 means no printer was stored, so the system default printer is
                ' used. Both documents are set either way, because the choice between them comes
                ' after.
                If Form1.tx_pr_1.Text <> "" Then
                    print_now_k57.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
                    print_now_k80.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
                Else
                    ' A new PrinterSettings starts on the system default printer, so its
                    ' PrinterName is the default printer's name.
                    Dim pd As New System.Drawing.Printing.PrinterSettings
                    print_now_k57.PrinterSettings.PrinterName = pd.PrinterName
                    print_now_k80.PrinterSettings.PrinterName = pd.PrinterName
                End If
                If Form1.tx_pr_paper.Text = "0" Then
                    print_now_k57.DefaultPageSettings = paper_margin
                    print_now_k57.Print()
                Else
                    print_now_k80.DefaultPageSettings = paper_margin
                    print_now_k80.Print()
                End If
            Else
                ' Any other paper value builds an on-screen bill in pr_hoa_don instead of printing
                ' it directly.
                pr_hoa_don.Show()
                pr_hoa_don.lbl_title.Text = title_bill
                ' The grid is cleared first, so rows from an earlier bill are not carried over.
                pr_hoa_don.grv_bill.Rows.Clear()
                Dim r, c2 As Int32
                ' The loop stops at Count - 2, so the last row of gr_menu_goi is never copied.
                ' Columns 0 to 7 are copied as their FormattedValue, which is the displayed text,
                ' so both grids need at least eight columns.
                For r = 0 To gr_menu_goi.Rows.Count - 2
                    pr_hoa_don.grv_bill.Rows.Add()
                    For c2 = 0 To 7
                        pr_hoa_don.grv_bill.Rows(r).Cells(c2).Value = gr_menu_goi.Rows(r).Cells(c2).FormattedValue
                    Next
                Next
                ' Each extra row below relies on grv_bill keeping one trailing row after the added
                ' rows. Example: with three copied rows the grid has 4 rows; Rows.Add makes Count
                ' 5, so the new row is index 3 (Count - 2) and its number is 4 (Count - 1).
                If title_kh1 <> "" Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = title_kh1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(4).Value = "Giờ"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(5).Value = Format(gia1, "#,#")
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(6).Value = gio_kh1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = Format(tien_kh1, "#,#")
                End If
                ' Uses the same pattern as the title_kh1 row, with the title_kh2 name, rate, hours
                ' and amount.
                If title_kh2 <> "" Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = title_kh2
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(4).Value = "Giờ"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(5).Value = Format(gia2, "#,#")
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(6).Value = gio_kh2
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = Format(tien_kh2, "#,#")
                End If
                ' Uses the same pattern for title_kh3.
                If title_kh3 <> "" Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = title_kh3
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(4).Value = "Giờ"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(5).Value = Format(gia3, "#,#")
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(6).Value = gio_kh3
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = Format(tien_kh3, "#,#")
                End If
                ' Uses the same pattern for title_kh4.
                If title_kh4 <> "" Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = title_kh4
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(4).Value = "Giờ"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(5).Value = Format(gia4, "#,#")
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(6).Value = gio_kh4
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = Format(tien_kh4, "#,#")
                End If
                ' The surcharge row is added only when the text is longer than three characters.
                ' For example, "1,000" passes, but "500" or an empty box adds no row.
                If tx_phu_thu.Text.Length > 3 Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = "Phụ thu"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = tx_phu_thu.Text
                End If
                ' The discount row uses the same length test. The label shows the percentage only
                ' when gt_km is positive, and the amount is shown with a leading minus.
                If tx_tien_giam.Text.Length > 3 Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    If gt_km > 0 Then
                        pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = "Giảm " & gt_km & "%"
                    Else
                        pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = "Giảm"
                    End If
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = "-" & tx_tien_giam.Text
                End If
                ' The prepaid row uses the same length test and is also shown as a negative
                ' amount.
                If tx_tra_truoc.Text.Length > 3 Then
                    pr_hoa_don.grv_bill.Rows.Add()
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(0).Value = pr_hoa_don.grv_bill.Rows.Count - 1
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(3).Value = "Trả trước"
                    pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 2).Cells(7).Value = "-" & tx_tra_truoc.Text
                End If

                ' The total goes into the trailing row at Count - 1, in bold, so it always sits
                ' below every added row.
                pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(3).Style.Font = New Font("Arial", 11, FontStyle.Bold)
                pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(7).Style.Font = New Font("Arial", 11, FontStyle.Bold)
                pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(3).Value = title_tongtien
                pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(7).Value = tx_tong_tien.Text & " VNĐ"
                ' Each row beyond twelve adds 22 pixels to the grid, group box, form and panel.
                ' For example, 15 rows add 3 × 22 = 66 pixels to each.
                If pr_hoa_don.grv_bill.Rows.Count > 12 Then
                    pr_hoa_don.grv_bill.Height = pr_hoa_don.grv_bill.Height + 22 * (pr_hoa_don.grv_bill.Rows.Count - 12)
                    pr_hoa_don.GroupBox1.Height = pr_hoa_don.GroupBox1.Height + 22 * (pr_hoa_don.grv_bill.Rows.Count - 12)
                    pr_hoa_don.Height = pr_hoa_don.Height + 22 * (pr_hoa_don.grv_bill.Rows.Count - 12)
                    pr_hoa_don.Panel1.Height = pr_hoa_don.Panel1.Height + 22 * (pr_hoa_don.grv_bill.Rows.Count - 12)
                End If
                ' Minimizes this form while the bill form is shown, and clears the selection so no
                ' row is highlighted.
                Me.WindowState = FormWindowState.Minimized
                pr_hoa_don.grv_bill.ClearSelection()
            End If
        Catch ex As Exception
            ' Any failure on either path is reported in a message box, and the method then
            ' returns.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only the first row that matches both company and ms_chuoi is used. If no row matches, or the
    ''' query fails (the error is ignored), the Form1 print fields keep their current values.
    ''' </summary>
    Private Sub Load_set_print()
        sqlStr = "Select * from set_print where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' These six text boxes are the settings in_bill reads later: paper chooses the
                ' print path, and print1 names the printer.
                Form1.tx_pr_language.Text = dt.Rows(0)("bill_language").ToString
                Form1.tx_pr_paper.Text = dt.Rows(0)("paper").ToString
                Form1.tx_pr_machine.Text = dt.Rows(0)("machine").ToString
                Form1.tx_pr_1.Text = dt.Rows(0)("print1").ToString
                Form1.tx_pr_2.Text = dt.Rows(0)("print2").ToString
                Form1.tx_pr_3.Text = dt.Rows(0)("print3").ToString
            End If
        Catch ex As Exception
        Finally
            ' The Finally block closes and disposes the connection and adapter on both success and
            ' failure.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Open bills are those with trangthai = 1 and billhuy other than 2, for the current company
    ''' and ms_chuoi.
    ''' </summary>
    Private Sub turn_on_start()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Select trangthai,ms_company,vt_ban from bill1 where trangthai = 1 "
            sqlStr &= "and ms_company=@ms_company"
            sqlStr &= " and ms_chuoi=@ms_chuoi and billhuy <>2"
            ' dt here is a shared field, so it is cleared first to keep rows from an earlier fill
            ' out of this result.
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            Dim r As Int32
            If dt.Rows.Count > 0 Then
                ' bat_sang_ban runs once per open bill, with that bill's vt_ban value.
                For r = 0 To dt.Rows.Count - 1
                    bat_sang_ban(dt.Rows(r)("vt_ban").ToString)
                Next
                ' The first open bill becomes the selected table. CInt throws if vt_ban is not
                ' numeric, and that error is shown by the Catch block.
                vitri = CInt(dt.Rows(0)("vt_ban").ToString)
                lbl_vi_tri_ban.Text = dt.Rows(0)("vt_ban").ToString
                load_ban_chon()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Disposes the shared command, adapter and table as well as the connection, so later
            ' code must create them again before use.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The timer is stopped before loading, so each Start triggers exactly one load.
    ''' </summary>
    Private Sub ti_load_bill_search_Tick(sender As Object, e As EventArgs) Handles ti_load_bill_search.Tick
        ti_load_bill_search.Stop()
        Load_bill_search()
    End Sub
    Private Sub Load_bill_search()
        ' The SQL text is taken from the lbl_query_bill_search label, so whatever sets that label
        ' decides which bills are shown.
        sqlStr = lbl_query_bill_search.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        grv_bill.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim r As Int32
                For r = 0 To dt.Rows.Count - 1
                    grv_bill.Rows.Add()
                    ' Each money field is turned into text and then into a Double before it is
                    ' formatted for display.
                    sothuc1 = CDbl(Format(dt.Rows(r)("tien"), ""))
                    sothuc2 = CDbl(Format(dt.Rows(r)("tien_gio"), ""))
                    sothuc3 = CDbl(Format(dt.Rows(r)("tien_phuthu"), ""))
                    sothuc4 = CDbl(Format(dt.Rows(r)("tien_giamgia"), ""))
                    tien_tratruoc = CDbl(Format(dt.Rows(r)("tien_tratruoc"), ""))
                    tong4 = CDbl(Format(dt.Rows(r)("tongtien"), ""))
                    grv_bill.Rows(r).Cells(0).Value = dt.Rows(r)("ms")
                    grv_bill.Rows(r).Cells(1).Value = dt.Rows(r)("name_ban")
                    grv_bill.Rows(r).Cells(2).Value = dt.Rows(r)("nv")
                    ' Amounts above 999 get group separators, so 1500 shows as "1,500". Smaller
                    ' amounts are shown as raw numbers, because Format with "#,#" would turn 0
                    ' into an empty string.
                    If sothuc1 > 999 Then
                        grv_bill.Rows(r).Cells(3).Value = Format(sothuc1, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(3).Value = sothuc1
                    End If
                    If sothuc2 > 999 Then
                        grv_bill.Rows(r).Cells(4).Value = Format(sothuc2, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(4).Value = sothuc2
                    End If
                    If sothuc3 > 999 Then
                        grv_bill.Rows(r).Cells(5).Value = Format(sothuc3, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(5).Value = sothuc3
                    End If
                    If sothuc4 > 999 Then
                        grv_bill.Rows(r).Cells(6).Value = Format(sothuc4, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(6).Value = sothuc4
                    End If
                    If tien_tratruoc > 999 Then
                        grv_bill.Rows(r).Cells(7).Value = Format(tien_tratruoc, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(7).Value = tien_tratruoc
                    End If
                    If tong4 > 999 Then
                        grv_bill.Rows(r).Cells(8).Value = Format(tong4, "#,#")
                    Else
                        grv_bill.Rows(r).Cells(8).Value = tong4
                    End If
                    Dim t1, t2 As Date
                    t1 = CDate(dt.Rows(r)("batdau"))
                    ' The start time is shown as time, then date. The end time in cell 10 uses the
                    ' same layout through a single format string.
                    grv_bill.Rows(r).Cells(9).Value = t1.ToString("HH:mm:ss") & " - " & Format(t1, "dd/MM/yyyy")
                    t2 = CDate(dt.Rows(r)("ketthuc"))
                    grv_bill.Rows(r).Cells(10).Value = Format(t2, "HH:mm:ss - dd/MM/yyyy")
                Next
                ' tong_bill runs only when at least one bill was loaded.
                tong_bill()
            End If
        Catch ex As Exception
            ' On error the grid is cleared, so a partly filled list is not left on screen.
            grv_bill.Rows.Clear()
            MsgBox(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' This timer works like the bill search timer: it stops first, so Load_thuchi_search runs once
    ''' per Start.
    ''' </summary>
    Private Sub ti_load_thuchi_search_Tick(sender As Object, e As EventArgs) Handles ti_load_thuchi_search.Tick
        ti_load_thuchi_search.Stop()
        Load_thuchi_search()
    End Sub
End Class
