' Builds and prints a sales receipt for the table chosen in QL_ban_hang. On load, the form copies
' the table, start and end times and the entered amounts from QL_ban_hang, and reads the company
' header from info_company using the connection string and company code held on Form1. The print
' button converts the bill total in the grid's last row into Vietnamese words with TienBangChu,
' picks a printer and one of two PrintDocuments, and prints. Each PrintPage handler then draws the
' header, customer block, item table, total row, payment lines and footer at fixed pixel
' positions. Both exit paths restore QL_ban_hang, maximized, before closing this form.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Font
Public Class pr_hoa_don
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Replaced by a new connection inside load_info, which also disposes it in its Finally block.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string copied from Form1 in the Load handler; load_info must run after that
    ''' assignment because it opens its connection with this value.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' Read once in the Load handler and only formatted later by both PrintPage handlers; kh_dua is
    ''' scaled by 1000 when read, while thoilai is stored as entered.
    ''' </summary>
    Dim kh_dua As Double = 0, thoilai As Double = 0
    ''' <summary>
    ''' Total in words, set by bt_in_don_Click just before printing and drawn under the total row by
    ''' both layouts.
    ''' </summary>
    Dim tongtien_chu As String
    ''' <summary>
    ''' Both documents get the same printer name; bt_in_don_Click prints only one of them, and
    ''' WithEvents lets each bind its own PrintPage handler.
    ''' </summary>
    Private WithEvents print_now As New PrintDocument
    Private WithEvents print_now_center As New PrintDocument


    ''' <summary>
    ''' Restores the sales form maximized and closes this one without printing anything.
    ''' </summary>
    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        QL_ban_hang.WindowState = FormWindowState.Maximized
        QL_ban_hang.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies display values from QL_ban_hang into labels; the current date is split into separate
    ''' day, month and year numbers.
    ''' </summary>
    Private Sub pr_hoa_don_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must come before load_info, which builds its connection from sqlconec.
        sqlconec = Form1.tx_sql.Text
        load_info()
        lbl_ngay.Text = Now.Day
        lbl_thang.Text = Now.Month
        lbl_nam.Text = Now.Year
        lbl_ban.Text = QL_ban_hang.lbl_banchon.Text
        lbl_giovao.Text = QL_ban_hang.lbl_gio_batdau.Text
        lbl_giora.Text = QL_ban_hang.lbl_gioketthuc.Text
        Try
            If (QL_ban_hang.tx_kh_dua.Text <> "" And QL_ban_hang.tx_kh_dua.Text <> "0") Then
                ' A non-numeric entry throws here and the Catch shows the error and skips the rest
                ' of the block, so the remaining amounts stay 0.
                kh_dua = Format(QL_ban_hang.tx_kh_dua.Text)
                ' Example: an entry of 50 becomes 50000, which the payment lines print grouped as
                ' 50,000, using the current culture's group separator.
                kh_dua = kh_dua * 1000
            End If


            ' Stored without the ×1000 scaling applied to kh_dua, so the two amounts are on
            ' different scales unless entered accordingly.
            If (QL_ban_hang.tx_thoi_lai.Text <> "" And QL_ban_hang.tx_thoi_lai.Text <> "0") Then
                thoilai = Format(QL_ban_hang.tx_thoi_lai.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Reads one company row for the code on Form1 and fills the header labels and logo. Any error
    ''' is swallowed. A missing row leaves the labels with their designer text, which the print
    ''' handlers then draw as is.
    ''' </summary>
    Private Sub load_info()
        sqlStr = "Select top 1 * from info_company where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim kq As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(kq)
            If (kq.Rows.Count > 0) Then
                Label1.Text = kq.Rows(0)("name1").ToString
                Label2.Text = kq.Rows(0)("name2").ToString
                Label3.Text = "MST: " + kq.Rows(0)("mst").ToString + " * STK: " + kq.Rows(0)("stk").ToString
                Label4.Text = kq.Rows(0)("bank").ToString
                Label5.Text = "Địa chỉ: " + kq.Rows(0)("diachi").ToString
                Label6.Text = kq.Rows(0)("hotline").ToString
                ' Loading from the stored path also sets ImageLocation, which both PrintPage
                ' handlers check before reopening the file for the printout.
                PictureBox1.Load(kq.Rows(0)("logo").ToString)
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            Else

            End If

        Catch ex As Exception

        Finally
            ' Runs on success and on any error, so the connection and adapter are released even
            ' when Open or Fill fails.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Stops the timer on its first tick and does nothing else.
    ''' </summary>
    Private Sub ti_print_Tick(sender As Object, e As EventArgs) Handles ti_print.Tick
        ti_print.Stop()

    End Sub
    ''' <summary>
    ''' Draws the receipt against the left of the page, with the table running from x 15 to 535.
    ''' const_y is the running vertical position: each step adds the height of what was just drawn,
    ''' so an inserted line needs its own increment. Everything goes on a single page, because
    ''' HasMorePages is never set.
    ''' </summary>
    Private Sub print_now_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now.PrintPage
        'Const_line đo line
        'Const_y đo độ cao 1 dòng
        Dim font12 As New Font("Arial", 12)
        Dim font12_bold As New Font("Arial", 12, FontStyle.Bold)
        Dim font13_bold As New Font("Arial", 13, FontStyle.Bold)
        Dim font12_b As New Font("Arial", 12, FontStyle.Bold)
        Dim font12_b_e_in As New Font("Arial", 12, (FontStyle.Bold Or FontStyle.Italic))
        Dim font12_in As New Font("Arial", 12, (FontStyle.Italic))
        Dim font14_bold As New Font("Arial", 14, FontStyle.Bold)
        Dim font15_bold As New Font("Arial", 15, FontStyle.Bold)
        ' The table spans const_line to const_line + const_line_to, so its right edge is at x 535;
        ' right-aligned money values end there.
        Dim const_line As Integer = 15, const_line_to As Integer = 520
        Dim tiendu As String
        Dim pen As New Pen(System.Drawing.Color.Black, 1.6)
        Dim pen_line As New Pen(System.Drawing.Color.Black, 1)
        Dim Pen1 As Point, Pen2 As Point
        Dim tienthoi As String


        ' Despite the y_ prefix, these are horizontal column positions, used both for the header
        ' captions and for the vertical grid lines.
        Dim y_stt As Integer = 15
        Dim y_mon As Integer = 50
        Dim y_dvt As Integer = 240
        Dim y_gia As Integer = 290
        Dim y_sl As Integer = 370
        Dim y_tt As Integer = 440

        Dim const_y As Integer = 5
        Dim const_y_temp As Integer = 0
        Dim rightAlign, centerAlign As StringFormat
        centerAlign = New StringFormat()
        centerAlign.Alignment = StringAlignment.Center
        rightAlign = New StringFormat()
        rightAlign.Alignment = StringAlignment.Far

        ' Draws the logo only when load_info loaded one and the file still exists; Using releases
        ' the file once it has been drawn.
        If PictureBox1.ImageLocation IsNot Nothing AndAlso FileIO.FileSystem.FileExists(PictureBox1.ImageLocation.ToString()) Then
            Using returnImage As Image = Image.FromFile(PictureBox1.ImageLocation.ToString)
                e.Graphics.DrawImage(returnImage, 20, 20, 90, 90)
            End Using
        End If

        e.Graphics.DrawString(Label1.Text, font15_bold, Brushes.Black, 130, const_y)
        const_y += 25
        e.Graphics.DrawString(Label5.Text, font12, Brushes.Black, 130, const_y)
        const_y += 20
        e.Graphics.DrawString(Label6.Text, font12, Brushes.Black, 130, const_y)
        const_y += 60
        e.Graphics.DrawString(lbl_title.Text, font15_bold, Brushes.Black, 160, const_y)
        const_y += 30
        e.Graphics.DrawString(lbl_ban.Text, font14_bold, Brushes.Black, y_stt - 5, const_y)
        const_y += 2
        e.Graphics.DrawString("Vào:", font12, Brushes.Black, 100, const_y)
        e.Graphics.DrawString(lbl_giovao.Text, font12, Brushes.Black, 140, const_y)
        e.Graphics.DrawString("Ra:", font12, Brushes.Black, 310, const_y)
        e.Graphics.DrawString(lbl_giora.Text, font12, Brushes.Black, 340, const_y)
        const_y += 30

        'KHACH
        If tx_name.TextLength > 1 Then
            e.Graphics.DrawString("Khách:", font12, Brushes.Black, y_stt, const_y)
            e.Graphics.DrawString(tx_name.Text, font12_bold, Brushes.Black, 100, const_y)
            If tx_diachi.TextLength > 1 Then
                e.Graphics.DrawString("Địa chỉ:", font12, Brushes.Black, 250, const_y)
                e.Graphics.DrawString(tx_diachi.Text, font12_bold, Brushes.Black, 310, const_y)
            End If

            If tx_dt.TextLength > 1 Then
                const_y += 20
                e.Graphics.DrawString("Điện thoại:", font12, Brushes.Black, y_stt, const_y)
                e.Graphics.DrawString(tx_dt.Text, font12_bold, Brushes.Black, 100, const_y)
            End If
            const_y += 30
        End If
        'BẢNG 1

        Pen1 = New Point(const_line, const_y)
        Pen2 = New Point(const_line + const_line_to, const_y)
        e.Graphics.DrawLine(pen, Pen1, Pen2)
        ' Top of the table, kept so the vertical lines drawn later can run from here down to the
        ' current bottom.
        const_y_temp = const_y
        const_y += 5
        e.Graphics.DrawString("STT", font12_bold, Brushes.Black, y_stt, const_y)
        e.Graphics.DrawString("Món", font12_bold, Brushes.Black, y_mon, const_y)
        e.Graphics.DrawString("ĐVT", font12_bold, Brushes.Black, y_dvt, const_y)
        e.Graphics.DrawString("Giá", font13_bold, Brushes.Black, y_gia, const_y)
        e.Graphics.DrawString("SL", font13_bold, Brushes.Black, y_sl, const_y)
        e.Graphics.DrawString("T.Tiền", font13_bold, Brushes.Black, y_tt, const_y)
        const_y += 20
        Pen1 = New Point(const_line, const_y)
        Pen2 = New Point(const_line + const_line_to, const_y)
        e.Graphics.DrawLine(pen, Pen1, Pen2)

        ' The grid's last row is treated as the total row, and every earlier row is an item line.
        ' With one row, only the total is printed. With no rows, the loop is skipped and no table
        ' borders are drawn.
        For i = 0 To grv_bill.RowCount - 1
            If i <> grv_bill.RowCount - 1 Then
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(0).Value, font12, Brushes.Black, y_stt, const_y)
                ' The name is cut to 29 characters so it stays between the Món and ĐVT column
                ' positions.
                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(3).Value, 1, 29), font12, Brushes.Black, y_mon, const_y)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(4).Value, font12, Brushes.Black, y_dvt, const_y)
                ' Values are right-aligned at the next column's left x. Cell 5 therefore ends at
                ' the edge of the Giá column, cell 6 ends inside SL, and cell 7 ends at the
                ' table's right edge.
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(5).Value, font12, Brushes.Black, y_sl, const_y, rightAlign)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font12, Brushes.Black, y_tt, const_y, rightAlign)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(7).Value, font12, Brushes.Black, const_line + const_line_to, const_y, rightAlign)
                ' No separator is drawn above the first item, because the heavy header line
                ' already sits at that y.
                If (i <> 0) Then
                    Pen1 = New Point(const_line, const_y)
                    Pen2 = New Point(const_line + const_line_to, const_y)
                    e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                End If

                const_y += 20
            Else
                ' Column dividers are drawn once, at the total row, when the full height of the
                ' table is known.
                Pen1 = New Point(y_mon, const_y_temp)
                Pen2 = New Point(y_mon, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_dvt, const_y_temp)
                Pen2 = New Point(y_dvt, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_gia, const_y_temp)
                Pen2 = New Point(y_gia, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_sl, const_y_temp)
                Pen2 = New Point(y_sl, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_tt, const_y_temp)
                Pen2 = New Point(y_tt, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)

                Pen1 = New Point(const_line, const_y + 2)
                Pen2 = New Point(const_line + const_line_to, const_y + 2)
                e.Graphics.DrawLine(pen, Pen1, Pen2)
                const_y += 5
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(3).Value, font12_b, Brushes.Black, y_stt, const_y)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(7).Value, font12_b, Brushes.Black, const_line + const_line_to, const_y, rightAlign)
                const_y += 25
                e.Graphics.DrawString(tongtien_chu, font12_b_e_in, Brushes.Black, const_line + const_line_to, const_y, rightAlign)
                const_y += 25

                ' Payment lines appear only when an amount is entered in QL_ban_hang; the check
                ' reads the text box again at print time rather than using kh_dua.
                If (QL_ban_hang.tx_kh_dua.Text <> "" And QL_ban_hang.tx_kh_dua.Text <> "0") Then
                    ' Values above 999 get thousands grouping, so 150000 becomes 150,000; smaller
                    ' values are converted to text as they are.
                    If kh_dua > 999 Then
                        tiendu = Format(kh_dua, "#,#")
                    Else
                        tiendu = kh_dua
                    End If

                    If thoilai > 999 Then
                        tienthoi = Format(thoilai, "#,#")
                    Else
                        tienthoi = thoilai
                    End If
                    e.Graphics.DrawString(Mid("Khách đưa", 1, 13), font12_b, Brushes.Black, y_stt, const_y)
                    ' Right-aligned at 538, three pixels past the table's right edge at 535.
                    e.Graphics.DrawString(tiendu + " VNĐ", font12_b, Brushes.Black, 538, const_y, rightAlign)
                    const_y += 25
                    e.Graphics.DrawString(Mid("Thối lại", 1, 13), font12_b, Brushes.Black, y_stt, const_y)
                    e.Graphics.DrawString(tienthoi + " VNĐ", font12_b, Brushes.Black, 538, const_y, rightAlign)
                    const_y += 25
                End If

                Pen1 = New Point(const_line, const_y + 2)
                Pen2 = New Point(const_line + const_line_to, const_y + 2)
                e.Graphics.DrawLine(pen, Pen1, Pen2)
            End If
            'BẢNG 2
            Pen1 = New Point(const_line, const_y_temp)
            Pen2 = New Point(const_line, const_y + 2)
            e.Graphics.DrawLine(pen, Pen1, Pen2)
            Pen1 = New Point(const_line + const_line_to, const_y_temp)
            Pen2 = New Point(const_line + const_line_to, const_y + 2)
            e.Graphics.DrawLine(pen, Pen1, Pen2)
        Next


        'qua trình
        const_y += 30
        e.Graphics.DrawString("Trân trọng cảm ơn quý khách và ước mong được đón tiếp tại", font13_bold, Brushes.Black, y_stt, const_y)
        const_y += 25
        e.Graphics.DrawString(Label1.Text + "!", font13_bold, Brushes.Black, const_line + const_line_to, const_y, rightAlign)
        const_y += 49
        e.Graphics.DrawString("Giải pháp được cung cấp bởi Teldeza.com", font12_in, Brushes.Black, 100, const_y)
        const_y += 20
        Pen1 = New Point(const_line, const_y)
        Pen2 = New Point(const_line + const_line_to, const_y)
        e.Graphics.DrawLine(pen_line, Pen1, Pen2)
    End Sub

    ''' <summary>
    ''' Prepares the total in words, chooses the printer and layout, prints, and then returns to the
    ''' sales form; Print raises the PrintPage handler before it returns.
    ''' </summary>
    Private Sub bt_in_don_Click(sender As Object, e As EventArgs) Handles bt_in_don.Click
        Try
            Dim tongtien As String
            ' The total comes from cell 7 of the grid's last row, and stripping the suffix and
            ' commas leaves digits: '1,250,000 VNĐ' becomes '1250000'. Any conversion error is
            ' swallowed, and tongtien_chu keeps its earlier value.
            tongtien = grv_bill.Rows(grv_bill.RowCount - 1).Cells(7).Value
            tongtien = tongtien.Replace(" VNĐ", "")
            tongtien = tongtien.Replace(",", "")
            If (tongtien.Length > 0) Then
                tongtien_chu = TienBangChu(tongtien) + "đồng."
            End If
        Catch ex As Exception
        End Try

        Dim BaseSettings As New PageSettings
        BaseSettings.Margins.Top = 5
        BaseSettings.Margins.Left = 5

        ' A printer name set on Form1 takes priority; otherwise a fresh PrinterSettings supplies
        ' the default printer's name.
        If (Form1.tx_pr_1.Text <> "") Then
            print_now_center.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
            print_now.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
        Else

            Dim print As New PrinterSettings
            print_now_center.PrinterSettings.PrinterName = print.PrinterName
            print_now.PrinterSettings.PrinterName = print.PrinterName
        End If
        ' The shifted layout is used only when Form1's paper setting is 1 and its machine setting
        ' is 2; every other combination prints the left layout.
        If (Form1.tx_pr_paper.Text = "1" And Form1.tx_pr_machine.Text = "2") Then
            print_now_center.DefaultPageSettings = BaseSettings
            print_now_center.Print()
        Else
            print_now.DefaultPageSettings = BaseSettings
            print_now.Print()
        End If

        QL_ban_hang.WindowState = FormWindowState.Maximized
        QL_ban_hang.Focus()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Draws the same receipt as print_now_PrintPage, shifted right. Table lines start at
    ''' const_thay_doi (135), columns add const_line (120) to the left-layout positions, and header
    ''' text adds const_thay_doi to the left-layout x. Any layout change in one handler needs the
    ''' matching change in the other.
    ''' </summary>
    Private Sub print_now_center_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_center.PrintPage
        'Const_y đo độ cao 1 dòng
        Dim font12 As New Font("Arial", 12)
        Dim font12_bold As New Font("Arial", 12, FontStyle.Bold)
        Dim font13_bold As New Font("Arial", 13, FontStyle.Bold)
        Dim font12_b As New Font("Arial", 12, FontStyle.Bold)
        Dim font12_b_e_in As New Font("Arial", 12, (FontStyle.Bold Or FontStyle.Italic))
        Dim font12_in As New Font("Arial", 12, (FontStyle.Italic))
        Dim font14_bold As New Font("Arial", 14, FontStyle.Bold)
        Dim font15_bold As New Font("Arial", 15, FontStyle.Bold)


        ' const_line_center equals const_thay_doi (both 135), so STT, the row labels and the
        ' table's left border line up.
        Dim const_thay_doi = 135, const_line As Integer = 120, const_line_to As Integer = 520
        Dim const_line_center As Integer = 15 + const_line
        Dim tiendu As String
        Dim pen As New Pen(System.Drawing.Color.Black, 1.6)
        Dim pen_line As New Pen(System.Drawing.Color.Black, 1)
        Dim Pen1 As Point, Pen2 As Point
        Dim tienthoi As String

        Dim y_mon As Integer = 50 + const_line
        Dim y_dvt As Integer = 240 + const_line
        Dim y_gia As Integer = 290 + const_line
        Dim y_sl As Integer = 370 + const_line
        Dim y_tt As Integer = 440 + const_line

        Dim const_y As Integer = 5
        Dim const_y_temp As Integer = 0
        Dim rightAlign, centerAlign As StringFormat
        centerAlign = New StringFormat()
        centerAlign.Alignment = StringAlignment.Center
        rightAlign = New StringFormat()
        rightAlign.Alignment = StringAlignment.Far

        If PictureBox1.ImageLocation IsNot Nothing AndAlso FileIO.FileSystem.FileExists(PictureBox1.ImageLocation.ToString()) Then
            Using returnImage As Image = Image.FromFile(PictureBox1.ImageLocation.ToString)
                e.Graphics.DrawImage(returnImage, const_thay_doi + 20, 20, 90, 90)
            End Using
        End If

        e.Graphics.DrawString(Label1.Text, font15_bold, Brushes.Black, const_thay_doi + 130, const_y)
        const_y += 25
        e.Graphics.DrawString(Label5.Text, font12, Brushes.Black, const_thay_doi + 130, const_y)
        const_y += 20
        e.Graphics.DrawString(Label6.Text, font12, Brushes.Black, const_thay_doi + 130, const_y)
        const_y += 60
        e.Graphics.DrawString(lbl_title.Text, font15_bold, Brushes.Black, const_thay_doi + 160, const_y)
        const_y += 30
        e.Graphics.DrawString(lbl_ban.Text, font14_bold, Brushes.Black, const_line_center - 5, const_y)
        const_y += 2

        e.Graphics.DrawString("Vào:", font12, Brushes.Black, const_thay_doi + 100, const_y)
        e.Graphics.DrawString(lbl_giovao.Text, font12, Brushes.Black, const_thay_doi + 140, const_y)
        e.Graphics.DrawString("Ra:", font12, Brushes.Black, const_thay_doi + 310, const_y)
        e.Graphics.DrawString(lbl_giora.Text, font12, Brushes.Black, const_thay_doi + 340, const_y)
        const_y += 30

        'KHACH
        If tx_name.TextLength > 1 Then
            e.Graphics.DrawString("Khách:", font12, Brushes.Black, const_line_center, const_y)
            e.Graphics.DrawString(tx_name.Text, font12_bold, Brushes.Black, const_thay_doi + 100, const_y)
            If tx_diachi.TextLength > 1 Then
                e.Graphics.DrawString("Địa chỉ:", font12, Brushes.Black, const_thay_doi + 250, const_y)
                e.Graphics.DrawString(tx_diachi.Text, font12_bold, Brushes.Black, const_thay_doi + 310, const_y)
            End If

            If tx_dt.TextLength > 1 Then
                const_y += 20
                e.Graphics.DrawString("Điện thoại:", font12, Brushes.Black, const_line_center, const_y)
                e.Graphics.DrawString(tx_dt.Text, font12_bold, Brushes.Black, const_thay_doi + 100, const_y)
            End If
            const_y += 30
        End If
        'BẢNG 1

        Pen1 = New Point(const_thay_doi, const_y)
        Pen2 = New Point(const_thay_doi + const_line_to, const_y)
        e.Graphics.DrawLine(pen, Pen1, Pen2)
        const_y_temp = const_y
        const_y += 5
        e.Graphics.DrawString("STT", font12_bold, Brushes.Black, const_line_center, const_y)
        e.Graphics.DrawString("Món", font12_bold, Brushes.Black, y_mon, const_y)
        e.Graphics.DrawString("ĐVT", font12_bold, Brushes.Black, y_dvt, const_y)
        e.Graphics.DrawString("Giá", font13_bold, Brushes.Black, y_gia, const_y)
        e.Graphics.DrawString("SL", font13_bold, Brushes.Black, y_sl, const_y)
        e.Graphics.DrawString("T.Tiền", font13_bold, Brushes.Black, y_tt, const_y)
        const_y += 20
        Pen1 = New Point(const_thay_doi, const_y)
        Pen2 = New Point(const_thay_doi + const_line_to, const_y)
        e.Graphics.DrawLine(pen, Pen1, Pen2)

        For i = 0 To grv_bill.RowCount - 1
            If i <> grv_bill.RowCount - 1 Then
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(0).Value, font12, Brushes.Black, const_line_center, const_y)
                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(3).Value, 1, 29), font12, Brushes.Black, y_mon, const_y)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(4).Value, font12, Brushes.Black, y_dvt, const_y)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(5).Value, font12, Brushes.Black, y_sl, const_y, rightAlign)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font12, Brushes.Black, y_tt, const_y, rightAlign)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(7).Value, font12, Brushes.Black, const_thay_doi + const_line_to, const_y, rightAlign)
                If (i <> 0) Then
                    Pen1 = New Point(const_thay_doi, const_y)
                    Pen2 = New Point(const_thay_doi + const_line_to, const_y)
                    e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                End If

                const_y += 20
            Else
                Pen1 = New Point(y_mon, const_y_temp)
                Pen2 = New Point(y_mon, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_dvt, const_y_temp)
                Pen2 = New Point(y_dvt, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_gia, const_y_temp)
                Pen2 = New Point(y_gia, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_sl, const_y_temp)
                Pen2 = New Point(y_sl, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)
                Pen1 = New Point(y_tt, const_y_temp)
                Pen2 = New Point(y_tt, const_y + 2)
                e.Graphics.DrawLine(pen_line, Pen1, Pen2)

                Pen1 = New Point(const_thay_doi, const_y + 2)
                Pen2 = New Point(const_thay_doi + const_line_to, const_y + 2)
                e.Graphics.DrawLine(pen, Pen1, Pen2)
                const_y += 5
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(3).Value, font12_b, Brushes.Black, const_line_center, const_y)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(7).Value, font12_b, Brushes.Black, const_thay_doi + const_line_to, const_y, rightAlign)
                const_y += 25
                e.Graphics.DrawString(tongtien_chu, font12_b_e_in, Brushes.Black, const_thay_doi + const_line_to, const_y, rightAlign)
                const_y += 25
                If (QL_ban_hang.tx_kh_dua.Text <> "" And QL_ban_hang.tx_kh_dua.Text <> "0") Then
                    If kh_dua > 999 Then
                        tiendu = Format(kh_dua, "#,#")
                    Else
                        tiendu = kh_dua
                    End If

                    If thoilai > 999 Then
                        tienthoi = Format(thoilai, "#,#")
                    Else
                        tienthoi = thoilai
                    End If
                    e.Graphics.DrawString(Mid("Khách đưa", 1, 13), font12_b, Brushes.Black, const_line_center, const_y)
                    ' The amount-given and change values are right-aligned at x=538 as in the
                    ' normal layout, shifted by const_line so they move with the table.
                    e.Graphics.DrawString(tiendu + " VNĐ", font12_b, Brushes.Black, 538 + const_line, const_y, rightAlign)
                    const_y += 25
                    e.Graphics.DrawString(Mid("Thối lại", 1, 13), font12_b, Brushes.Black, const_line_center, const_y)
                    e.Graphics.DrawString(tienthoi + " VNĐ", font12_b, Brushes.Black, 538 + const_line, const_y, rightAlign)
                    const_y += 25
                End If
                Pen1 = New Point(const_thay_doi, const_y + 2)
                Pen2 = New Point(const_thay_doi + const_line_to, const_y + 2)
                e.Graphics.DrawLine(pen, Pen1, Pen2)
            End If
            'BẢNG 2
            Pen1 = New Point(const_thay_doi, const_y_temp)
            Pen2 = New Point(const_thay_doi, const_y + 2)
            e.Graphics.DrawLine(pen, Pen1, Pen2)
            Pen1 = New Point(const_thay_doi + const_line_to, const_y_temp)
            Pen2 = New Point(const_thay_doi + const_line_to, const_y + 2)
            e.Graphics.DrawLine(pen, Pen1, Pen2)
        Next


        'qua trình
        const_y += 30
        e.Graphics.DrawString("Trân trọng cảm ơn quý khách và ước mong được đón tiếp tại", font13_bold, Brushes.Black, const_line_center, const_y)
        const_y += 25
        e.Graphics.DrawString(Label1.Text + "!", font13_bold, Brushes.Black, const_thay_doi + const_line_to, const_y, rightAlign)
        const_y += 49
        e.Graphics.DrawString("Giải pháp được cung cấp bởi Teldeza.com", font12_in, Brushes.Black, const_line + 100, const_y)
        const_y += 20
        Pen1 = New Point(const_thay_doi, const_y)
        Pen2 = New Point(const_thay_doi + const_line_to, const_y)
        e.Graphics.DrawLine(pen_line, Pen1, Pen2)
    End Sub
    ''' <summary>
    ''' Converts a string of digits into Vietnamese words by reading groups of three from the right.
    ''' setNum reads each group; a non-empty reading gets the scale word at index i and is placed
    ''' before the result, so higher groups come first. Example '1005000': '000' reads as nothing,
    ''' '005' reads 'không trăm linh năm ' plus 'nghìn ', and '1' reads 'một ' plus 'triệu ', giving
    ''' 'Một triệu không trăm linh năm nghìn '.
    ''' </summary>
    Public Shared Function TienBangChu(ByVal sSoTien As String) As String
        Dim sTienTo, sSo3ConSo As String
        Dim i As Byte
        ' Scale words by group index: 0 has none, 1 is thousand, 2 million, 3 billion, and 4 and 5
        ' repeat thousand and million. Input longer than 18 digits reaches index 6 and throws.
        Dim mangDocTienTo() As String = {"", "nghìn ", "triệu ", "tỷ ", "nghìn ", "triệu "} 'Nghìn tỷ, triệu tỷ

        TienBangChu = ""
        Do While True
            If sSoTien.Length <> 0 Then
                sSo3ConSo = getNum(sSoTien)

                sSoTien = Strings.Left(sSoTien, sSoTien.Length - sSo3ConSo.Length)
                sTienTo = setNum(sSo3ConSo)

                sSo3ConSo = sTienTo
                If Not sSo3ConSo.Equals("") Then
                    sTienTo = sTienTo & mangDocTienTo(i)
                    TienBangChu = sTienTo & TienBangChu
                End If
                ' i advances for every group, including all-zero ones, so each scale word stays
                ' tied to its group's position.
                i = i + 1

            End If
            If sSoTien.Equals("") Then Exit Do
        Loop

        ' An all-zero input such as '0' produces no words, so it reads as 'không '.
        If TienBangChu = "" Then TienBangChu = "không "
        ' Only the first character is upper-cased, so 'một triệu ' becomes 'Một triệu '.
        sTienTo = UCase(Strings.Left(TienBangChu, 1))
        Return sTienTo & Strings.Right(TienBangChu, Len(TienBangChu) - 1)

    End Function
    ''' <summary>
    ''' Returns the last three characters, or the whole string when it is shorter; TienBangChu then
    ''' removes that many characters from the end.
    ''' </summary>
    Private Shared Function getNum(ByVal sSoTien As String) As String
        Dim s3ConSo As String
        If sSoTien.Length >= 3 Then s3ConSo = Strings.Right(sSoTien, 3) Else _
            s3ConSo = Strings.Right(sSoTien, sSoTien.Length)

        Return s3ConSo
    End Function
    ''' <summary>
    ''' Reads one group of up to three digits. The hundreds digit is read unless all three digits
    ''' are zero, so inner groups like '005' still say 'không trăm'. A zero tens digit adds 'linh'
    ''' before a nonzero unit and sets bd; a tens digit of 1 gives 'mười'; 2–9 give the digit word
    ''' plus 'mươi' and set coDocSoHangChuc. Examples: '15' gives 'mười lăm ', '21' gives 'hai mươi
    ''' mốt ', '11' gives 'mười một '.
    ''' </summary>
    Private Shared Function setNum(ByVal sSoTien As String) As String
        Dim sDocSoBac2, sDocSoBac3 As String
        Dim coDocSoHangChuc, bd As Boolean

        sDocSoBac2 = ""
        coDocSoHangChuc = False

        sDocSoBac3 = sSoTien
        Dim mangDocSo1() As String = {"không ", "một ", "hai ", "ba ", "bốn ", "năm ", "sáu ", "bảy ", "tám ", "chín "}

        If sSoTien.Length = 3 Then
            ' Single characters are compared with numbers here, so each one is converted to a
            ' number, and a non-digit character throws.
            If Not (Strings.Left(sSoTien, 1) = 0 And Strings.Left(Strings.Right(sSoTien, 2), 1) = 0 And Strings.Right(sSoTien, 1) = 0) Then
                sDocSoBac2 = mangDocSo1(Strings.Left(sSoTien, 1)) & "trăm "
            End If
            sSoTien = Strings.Right(sSoTien, 2)
        End If

        If sSoTien.Length = 2 Then
            If Strings.Left(sSoTien, 1) = 0 Then
                If Not Strings.Right(sSoTien, 1) = 0 Then
                    sDocSoBac2 += "linh "
                End If
                bd = True
            ElseIf Strings.Left(sSoTien, 1) = 1 Then
                sDocSoBac2 += "mười "
            Else
                sDocSoBac2 = sDocSoBac2 & mangDocSo1(Strings.Left(sSoTien, 1)) & "mươi "
                coDocSoHangChuc = True
            End If
            sSoTien = Strings.Right(sSoTien, 1)
        End If

        ' By this point, sSoTien holds only the units digit, for groups of every length.
        If Not Strings.Right(sSoTien, 1) = 0 Then 'ko phai hang don vi
            If Strings.Left(sSoTien, 1) = 5 And bd = False Then 'nam
                ' sDocSoBac3 keeps the group's original length, so a lone '5' reads 'năm ', while
                ' '15' or '25' read 'lăm '.
                If sDocSoBac3.Length = 1 Then 'năm
                    sDocSoBac2 += "năm "
                Else
                    sDocSoBac2 += "lăm "
                End If

            ElseIf Strings.Left(sSoTien, 1) = 1 And (coDocSoHangChuc = True And bd = False) And Not sDocSoBac2 = "" Then 'muoi mot
                sDocSoBac2 += "mốt "

            Else 'muoi hai, ..
                ' Other nonzero units, including 1 after 'mười' or 'linh' or standing alone, use
                ' the plain digit word.
                sDocSoBac2 = sDocSoBac2 + mangDocSo1(Strings.Left(sSoTien, 1)) & ""
            End If

        Else
        End If

        Return sDocSoBac2
    End Function

End Class
