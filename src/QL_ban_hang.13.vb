' Fills the income/expense grid from a saved search query, opens the promotion window, looks up
' today's promotion discount, limits three money boxes to digits, and draws a narrow receipt page.
' The database methods share the class fields sqlStr, sqlCnn, sqlAdap and dt. Each one builds a
' new connection and adapter, then closes and disposes them in Finally. The receipt handler draws
' only from state set elsewhere: Form1 labels, the current grids and text boxes, and fields such
' as title_kh1 to title_kh4, gia1 to gia4, tien_kh1 to tien_kh4, kh_dua, thoilai, tenin1 and
' tenin2.
Imports System.Data.SqlClient
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the SQL text stored in lbl_query_thuchi_search and rebuilds gr_thuchi from it. The
    ''' result must have the columns thu_sl, thu_gia, thu_thanhtien, chi_sl, chi_gia, chi_thanhtien,
    ''' ton, ms, thoigian, diengiai and kind, or the row loop throws.
    ''' </summary>
    Private Sub Load_thuchi_search()
        Dim ti_batdau As Date
        Dim i As Integer
        Dim thu_sl As Double = 0
        Dim thu_gia As Double = 0
        Dim thu_thanhtien As Double = 0
        Dim chi_sl As Double = 0
        Dim chi_gia As Double = 0
        Dim chi_thanhtien As Double = 0
        Dim tong As Double = 0
        sqlStr = lbl_query_thuchi_search.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' The grid and the shared dt are both emptied first, so grid row i and dt row i stay
        ' matched while the loop fills them.
        gr_thuchi.Rows.Clear()
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    gr_thuchi.Rows.Add()
                    'so luong gia thanh tien
                    thu_sl = Format(Me.dt.Rows(i)("thu_sl"), "")
                    thu_gia = Format(Me.dt.Rows(i)("thu_gia"), "")
                    thu_thanhtien = Format(Me.dt.Rows(i)("thu_thanhtien"), "")
                    chi_sl = Format(Me.dt.Rows(i)("chi_sl"), "")
                    chi_gia = Format(Me.dt.Rows(i)("chi_gia"), "")
                    chi_thanhtien = Format(Me.dt.Rows(i)("chi_thanhtien"), "")
                    tong = Format(Me.dt.Rows(i)("ton"), "")
                    gr_thuchi.Rows(i).Cells(0).Value = Me.dt.Rows(i)("ms")
                    ' thoigian must hold a date value; only the day part is shown, as dd/MM/yyyy.
                    ti_batdau = Me.dt.Rows(i)("thoigian")
                    gr_thuchi.Rows(i).Cells(1).Value = Format(ti_batdau, "dd/MM/yyyy")
                    gr_thuchi.Rows(i).Cells(2).Value = Me.dt.Rows(i)("diengiai")
                    ' thu
                    gr_thuchi.Rows(i).Cells(3).Value = thu_sl
                    ' Amounts above 999 are shown as grouped text, for example 1500000 becomes
                    ' "1,500,000" under a comma-grouping culture. Smaller amounts stay raw
                    ' numbers, so one column can hold both strings and Doubles.
                    If thu_gia > 999 Then
                        gr_thuchi.Rows(i).Cells(4).Value = Format(thu_gia, "#,#")
                    Else : gr_thuchi.Rows(i).Cells(4).Value = thu_gia
                    End If
                    If thu_thanhtien > 999 Then
                        gr_thuchi.Rows(i).Cells(5).Value = Format(thu_thanhtien, "#,#")
                    Else : gr_thuchi.Rows(i).Cells(5).Value = thu_thanhtien
                    End If
                    ' chi
                    gr_thuchi.Rows(i).Cells(6).Value = chi_sl
                    If chi_gia > 999 Then
                        gr_thuchi.Rows(i).Cells(7).Value = Format(chi_gia, "#,#")
                    Else : gr_thuchi.Rows(i).Cells(7).Value = chi_gia
                    End If
                    If chi_thanhtien > 999 Then
                        gr_thuchi.Rows(i).Cells(8).Value = Format(chi_thanhtien, "#,#")
                    Else : gr_thuchi.Rows(i).Cells(8).Value = chi_thanhtien
                    End If
                    ' The balance can be negative, so both bounds are tested. For example -2500
                    ' becomes "-2,500", while -500 is stored unformatted.
                    If tong > 999 Or tong < -999 Then
                        gr_thuchi.Rows(i).Cells(9).Value = Format(tong, "#,#")
                    Else : gr_thuchi.Rows(i).Cells(9).Value = tong
                    End If
                    'kind
                    gr_thuchi.Rows(i).Cells(10).Value = Me.dt.Rows(i)("kind")
                Next
            End If
            ' Totals are recomputed on every search, so an empty result refreshes them too.
            tong_thuchi()
        Catch ex As Exception
            ' On any error the message is shown. Rows added before the failure stay in the grid,
            ' and tong_thuchi is skipped.
            MsgBox(ex.Message)
        Finally
            ' Finally runs on success and failure alike. Because the shared adapter and connection
            ' are disposed here, every method that queries builds new ones first.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub mm_khuyenmai_Click(sender As System.Object, e As System.EventArgs) Handles mm_khuyenmai.Click
        ' A hidden Khuyenmai window is shown. A visible one is restored from minimized and given
        ' focus, so repeated clicks reuse the same window.
        If Khuyenmai.Visible = False Then
            Khuyenmai.Show()
        Else
            Khuyenmai.WindowState = FormWindowState.Normal
            Khuyenmai.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sets gt_km to the discount of an active promotion for the branch code in Form1.tx_ms_chuoi,
    ''' or 0 when none matches or when loading fails.
    ''' </summary>
    Private Sub Load_km()
        ' Matches only promotions for the branch code in Form1.tx_ms_chuoi whose date range covers
        ' today and whose giam is positive.
        sqlStr = "Select * from khuyenmai where ms_chuoi=@ms_chuoi"
        ' Converting getdate() with style 101 gives today as mm/dd/yyyy text with no time of day.
        ' SQL Server then compares that against date_star and date_stop.
        sqlStr += " and (convert(varchar, getdate(), 101) between date_star and date_stop) and giam > 0"
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' The branch code is passed as a parameter rather than joined into the SQL text.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt1 As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt1)
            If dt1.Rows.Count > 0 Then
                ' When several promotions match, only the first returned row's giam is used. The
                ' query sets no order, so which row comes first is not fixed.
                gt_km = Format(dt1.Rows(0)("giam").ToString, "")
            Else
                gt_km = 0
            End If
        Catch ex As Exception
            gt_km = 0
            MsgBox(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Key code 8 is Backspace. It and digits pass through; setting Handled drops every other typed
    ''' character.
    ''' </summary>
    Private Sub tx_tien_gio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tx_tien_gio.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-Backspace filter as tx_tien_gio.
    ''' </summary>
    Private Sub tx_phu_thu_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tx_phu_thu.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-Backspace filter as tx_tien_gio.
    ''' </summary>
    Private Sub tx_tien_giam_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tx_tien_giam.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the whole receipt top to bottom on one page, since HasMorePages is never set. vt_y is
    ''' the running vertical position and grows after each printed line. Content is laid out between
    ''' x = 0 and about x = 190.
    ''' </summary>
    Private Sub print_now_k57_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_k57.PrintPage
        Dim f9 As New Font("Arial", 9)
        Dim f9_bold As New Font("Arial", 9, FontStyle.Bold)
        Dim f11_bold As New Font("Arial", 11, FontStyle.Bold)
        Dim f13_bold As New Font("Arial", 13, FontStyle.Bold)
        Dim f9_italic As New Font("Arial", 9, FontStyle.Italic)
        Dim sf1 As New StringFormat
        sf1.Alignment = StringAlignment.Center
        Dim sf2 As New StringFormat
        sf2.Alignment = StringAlignment.Far
        Dim vt_x As Integer = 0 'cai nay dich chuyen sang ngang
        Dim vt_x1 As Integer = 90 'cot soluong
        Dim vt_x2 As Integer = 130 'cot thanh tien
        ' Strings drawn at vt_x3 with sf2 (far alignment) end at x = 190, so amounts line up on
        ' the right edge.
        Dim vt_x3 As Integer = 190 'nay dung sf2 thi pt3 voi vt3 ve ben phai, can xuong dong cham len le phai
        Dim vt_y As Integer = 0 'cai nay dich chuyen xuong duoi
        'Anh
        If FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) Then
            Dim localFilename As String
            localFilename = Form1.PictureBox1.ImageLocation.ToString
            ' Using disposes the image after drawing, which releases the file that Image.FromFile
            ' keeps open.
            Using myImage As Image = System.Drawing.Image.FromFile(localFilename)
                e.Graphics.DrawImage(myImage, 49, 5, 79, 79)
            End Using
            vt_y = vt_y + 90
        Else
            vt_y = vt_y + 11
        End If
        'name , dia chi
        e.Graphics.DrawString(Form1.lbl_name1.Text, f9_bold, Brushes.Black, vt_x, vt_y)
        vt_y = vt_y + 17
        e.Graphics.DrawString(Form1.lbl_diachi.Text, f9, Brushes.Black, vt_x, vt_y)
        vt_y = vt_y + 17
        e.Graphics.DrawString(Form1.lbl_hotline.Text, f9, Brushes.Black, vt_x, vt_y)
        vt_y = vt_y + 27
        e.Graphics.DrawString(title_bill, f13_bold, Brushes.Black, vt_x, vt_y)

        vt_y = vt_y + 30
        e.Graphics.DrawString(lbl_banchon.Text, f9_bold, Brushes.Black, 0, vt_y)

        vt_y = vt_y + 20
        e.Graphics.DrawString("Vào:", f9, Brushes.Black, 0, vt_y)
        e.Graphics.DrawString(lbl_gio_batdau.Text, f9, Brushes.Black, 30, vt_y) ' tg bat dau

        vt_y = vt_y + 20
        e.Graphics.DrawString("Ra:", f9, Brushes.Black, 0, vt_y)
        e.Graphics.DrawString(lbl_gioketthuc.Text, f9, Brushes.Black, 30, vt_y) ' tg ket thuc  

        vt_y = vt_y + 30
        e.Graphics.DrawString("SP dịch vụ", f9_bold, Brushes.Black, vt_x, vt_y)
        e.Graphics.DrawString("SL", f9_bold, Brushes.Black, vt_x1, vt_y)
        e.Graphics.DrawString("T.Tiền", f9_bold, Brushes.Black, vt_x2, vt_y)
        'Duong ngang 
        vt_y = vt_y + 20
        Dim pn As New Pen(Color.Black, 1)
        pn.DashStyle = Drawing2D.DashStyle.Dash
        Dim skl_1 As New Point(5, vt_y)
        Dim skl_2 As New Point(190, vt_y)
        e.Graphics.DrawLine(pn, skl_1, skl_2)
        vt_y = vt_y + 5

        ' Noi dung danh sach Menu
        Dim i As Integer
        ' The condition skips the grid's last row (index RowCount - 1), so that row is never
        ' printed.
        For i = 0 To gr_menu_goi.RowCount - 1
            If Not i = gr_menu_goi.RowCount - 1 Then
                ' After check_tenin58 runs on the name in column 3, tenin1 is printed with
                ' quantity (column 6) and amount (column 7). A non-empty tenin2 then goes on an
                ' extra line.
                check_tenin58(gr_menu_goi.Rows(i).Cells(3).Value)
                e.Graphics.DrawString(tenin1, f9, Brushes.Black, vt_x, vt_y)
                e.Graphics.DrawString(gr_menu_goi.Rows(i).Cells(6).Value, f9, Brushes.Black, vt_x1, vt_y)
                e.Graphics.DrawString(gr_menu_goi.Rows(i).Cells(7).Value, f9, Brushes.Black, vt_x2, vt_y)
                vt_y = vt_y + 20
                If Not tenin2 = "" Then
                    vt_y = vt_y - 5
                    e.Graphics.DrawString(tenin2, f9, Brushes.Black, vt_x, vt_y)
                    vt_y = vt_y + 20
                End If
            End If
        Next
        ' Noi dung gio dich vu
        If Not title_kh1 = "" Then
            e.Graphics.DrawString(title_kh1, f9, Brushes.Black, vt_x, vt_y)
            vt_y = vt_y + 15
            e.Graphics.DrawString(Format(gia1, "#,#") + " x " + gio_kh1, f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(Format(tien_kh1, "#,#"), f9, Brushes.Black, vt_x3, vt_y, sf2)
            vt_y = vt_y + 20
        End If
        If Not title_kh2 = "" Then
            e.Graphics.DrawString(title_kh2, f9, Brushes.Black, vt_x, vt_y)
            vt_y = vt_y + 15
            e.Graphics.DrawString(Format(gia2, "#,#") + " x " + gio_kh2, f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(Format(tien_kh2, "#,#"), f9, Brushes.Black, vt_x3, vt_y, sf2)
            vt_y = vt_y + 20
        End If
        If Not title_kh3 = "" Then
            e.Graphics.DrawString(title_kh3, f9, Brushes.Black, vt_x, vt_y)
            vt_y = vt_y + 15
            e.Graphics.DrawString(Format(gia3, "#,#") + " x " + gio_kh3, f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(Format(tien_kh3, "#,#"), f9, Brushes.Black, vt_x3, vt_y, sf2)
            vt_y = vt_y + 20
        End If
        If Not title_kh4 = "" Then
            e.Graphics.DrawString(title_kh4, f9, Brushes.Black, vt_x, vt_y)
            vt_y = vt_y + 15
            e.Graphics.DrawString(Format(gia4, "#,#") + " x " + gio_kh4, f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(Format(tien_kh4, "#,#"), f9, Brushes.Black, vt_x3, vt_y, sf2)
            vt_y = vt_y + 20
        End If
        'phu thu
        If tx_phu_thu.Text.Length > 3 Then
            e.Graphics.DrawString("Phụ thu", f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(tx_phu_thu.Text, f9, Brushes.Black, vt_x2, vt_y)
            vt_y = vt_y + 20
        End If
        'giam gia
        If tx_tien_giam.Text.Length > 3 Then
            e.Graphics.DrawString("Giảm giá", f9, Brushes.Black, vt_x, vt_y)
            ' The discount and the prepayment are printed with a leading "-" because they reduce
            ' the bill.
            e.Graphics.DrawString("-" + tx_tien_giam.Text, f9, Brushes.Black, vt_x2, vt_y)
            vt_y = vt_y + 20
        End If
        If tx_tra_truoc.Text.Length > 3 Then
            e.Graphics.DrawString("Trả trước", f9, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString("-" + tx_tra_truoc.Text, f9, Brushes.Black, vt_x2, vt_y)
            vt_y = vt_y + 20
        End If
        'Duong ke 1
        Dim skl As New Point(5, vt_y)
        Dim skl1 As New Point(190, vt_y)
        e.Graphics.DrawLine(pn, skl, skl1)
        vt_y = vt_y + 5 'dich
        Dim name As String = "Tổng"
        ' Mid keeps at most 13 characters, so these short labels are printed unchanged.
        e.Graphics.DrawString(Mid(name, 1, 13), f11_bold, Brushes.Black, vt_x, vt_y)
        e.Graphics.DrawString(tx_tong_tien.Text + " VNĐ", f11_bold, Brushes.Black, 190, vt_y, sf2)
        Dim kh_dua_show As String
        Dim thoilai_show As String
        ' Cash-given and change lines appear only when tx_kh_dua is neither empty nor "0". The
        ' printed amounts come from the kh_dua and thoilai fields, not from the text box.
        If Not tx_kh_dua.Text = "" And Not tx_kh_dua.Text = "0" Then
            'kh dua va thoi lai
            If kh_dua > 999 Then
                kh_dua_show = Format(kh_dua, "#,#")
            Else : kh_dua_show = kh_dua
            End If
            'tv thoi lai
            If thoilai > 999 Then
                thoilai_show = Format(thoilai, "#,#")
            Else : thoilai_show = thoilai
            End If
            vt_y = vt_y + 25
            Dim name_kh_dua As String = "Khách đưa"
            e.Graphics.DrawString(Mid(name_kh_dua, 1, 13), f11_bold, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(kh_dua_show + " VNĐ", f11_bold, Brushes.Black, 190, vt_y, sf2)
            vt_y = vt_y + 25
            Dim name_thoi_lai As String = "Thối lại"
            e.Graphics.DrawString(Mid(name_thoi_lai, 1, 13), f11_bold, Brushes.Black, vt_x, vt_y)
            e.Graphics.DrawString(thoilai_show + " VNĐ", f11_bold, Brushes.Black, 190, vt_y, sf2)
        End If
        ' A 40-unit gap separates the totals from the solid closing rule; pn1 has no dash style,
        ' unlike pn. The thank-you footer and a final rule follow.
        vt_y = vt_y + 40
        'Duong ke 2
        Dim pn1 As New Pen(Color.Black, 1)
        Dim skl2 As New Point(5, vt_y)
        Dim skl3 As New Point(190, vt_y)
        e.Graphics.DrawLine(pn1, skl2, skl3)
        vt_y = vt_y + 5 'dich
        e.Graphics.DrawString("Xin cảm ơn và hẹn gặp lại !", f9_bold, Brushes.Black, vt_x, vt_y)
        vt_y = vt_y + 20
        e.Graphics.DrawString("Giải pháp của Teldeza.com", f9_italic, Brushes.Black, vt_x, vt_y)
        vt_y = vt_y + 20
        'Duong ke 3
        Dim skl4 As New Point(5, vt_y)
        Dim skl5 As New Point(190, vt_y)
        e.Graphics.DrawLine(pn1, skl4, skl5)
    End Sub
End Class
