' Loads the shop's header details from SQL Server and copies the table name and check-in and
' check-out times from QL_ban_hang, so this form holds everything a receipt needs. When the
' ti_print timer ticks, it prints the receipt once and closes the form. Form1.tx_pr_paper chooses
' which of two PrintDocument handlers draws the page. Both handlers read the labels and
' PictureBox1 that Load filled, and the rows of grv_bill. Load must therefore run before the tick.
' Each handler keeps a running vertical cursor that every printed line moves down.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class pr_hoa_don_k57

    'Khai bao bien
    Dim sqlStr As String = ""
    ''' <summary>
    ''' load_info replaces these connection and adapter fields with new instances and disposes of
    ''' them, so the objects created here never run the query.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the connection string taken from Form1.tx_sql in Load.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' There is one document per layout, and each is wired to its own PrintPage handler through
    ''' WithEvents.
    ''' </summary>
    Private WithEvents print_now_k80 As New PrintDocument
    Private WithEvents print_now_k57 As New PrintDocument
    Private Sub pr_hoa_don_k57_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must come before load_info, which builds its SqlConnection from sqlconec.
        sqlconec = Form1.tx_sql.Text
        load_info()
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.Location = New Point(0, 0)
        ' The table name and times are copied into local labels, so the print handlers only read
        ' this form's own controls.
        lbl_ban.Text = QL_ban_hang.lbl_banchon.Text
        lbl_giovao.Text = QL_ban_hang.lbl_gio_batdau.Text
        lbl_giora.Text = QL_ban_hang.lbl_gioketthuc.Text


    End Sub
    Private Sub load_info()
        ' TOP 1 keeps only the first row that matches the company code, even if the table has
        ' several.
        sqlStr = "Select top 1 * from info_company where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim dt_info As New DataTable

        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt_info)
            ' If no row matches, or if any step throws, the labels keep their designer text and no
            ' logo is loaded.
            If dt_info.Rows.Count > 0 Then
                Label1.Text = dt_info.Rows(0).Item("name1").ToString
                Label2.Text = dt_info.Rows(0).Item("name2").ToString
                Label5.Text = "Địa chỉ: " + dt_info.Rows(0).Item("diachi").ToString
                Label6.Text = dt_info.Rows(0).Item("hotline").ToString
                ' Loading by path sets PictureBox1.ImageLocation, and both print handlers later
                ' reopen the logo file from that path.
                PictureBox1.Load(dt_info.Rows(0).Item("logo").ToString)
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception

        Finally
            ' Finally runs on success and on failure, so the connection and adapter are released
            ' either way.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub
    Private Sub ti_print_Tick(sender As System.Object, e As System.EventArgs) Handles ti_print.Tick
        ' The timer is stopped first so that later ticks cannot start a second print of the same
        ' bill.
        ti_print.Stop()
        Try

            'In doan van ban

            Dim ps_K80 As New PaperSize("K57 (210 x 57 mm)", 210, 57)
            ' The same settings go to whichever document prints. Margins are in hundredths of an
            ' inch.
            Dim pg_Set_K80 As New PageSettings()
            pg_Set_K80.Margins.Top = 5
            pg_Set_K80.Margins.Left = 5
            ' Only the exact text "0" selects the k57 layout. Any other value, including empty
            ' text, prints the k80 layout.
            If (Form1.tx_pr_paper.Text = "0") Then
                ' in khổ giấy chuẩn 57mm
                print_now_k57.DefaultPageSettings = pg_Set_K80
                print_now_k57.Print()
            Else
                ' in khổ giấy 80mm
                print_now_k80.DefaultPageSettings = pg_Set_K80
                print_now_k80.Print()
            End If
            ' The form closes only after Print returns. If printing throws, the message is shown
            ' and the form stays open.
            Me.Close()
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The wider layout has four columns: item at x 0, unit price at 90, quantity at 150 and amount
    ''' at 170. Rules span x 5 to 230.
    ''' </summary>
    Private Sub print_now_k80_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles print_now_k80.PrintPage
        'thêm lib using System.Drawing.Printing;

        Dim _font_size_str As Font = New Font("Arial", 9)
        Dim _font_size_sum_str As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim _font_size_sum3_str As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim _font_size_sum2_str As Font = New Font("Arial", 13, FontStyle.Bold)
        Dim _font_size_str_i As Font = New Font("Arial", 9, FontStyle.Italic)
        Dim Form As New StringFormat
        Dim pl As Pen
        Dim p1 As Point
        Dim p2 As Point
        Dim pstt As Point
        Dim pr As Point
        'khai báo biến kiểu số
        Dim m80_left As New Integer()
        Dim m80_top As New Integer()
        Dim m80_left_don_gia As New Integer()
        Dim m80_left_so_luong As New Integer()
        Dim m80_left_thanh_tien As New Integer()
        'Lay vi tri diem bat dau tu 0
        m80_left = 0
        'lay vi tri diem bat dau la gia
        m80_left_don_gia = 90
        'lay vi tri diem bat dau la so luong
        m80_left_so_luong = 150
        'lay vi tri diem bat dau la thanh tien
        m80_left_thanh_tien = 170
        m80_top = 0
        Form.Alignment = StringAlignment.Center
        ' The file check keeps a missing or moved logo from throwing. The 79-unit logo drawn at y
        ' 5 ends at 84, so text starts at 90. Without a logo, text starts at 11.
        If PictureBox1.ImageLocation IsNot Nothing AndAlso FileIO.FileSystem.FileExists(PictureBox1.ImageLocation.ToString) Then
            Dim im As System.Drawing.Image
            im = System.Drawing.Image.FromFile(PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(im, 79, 5, 79, 79)
            im.Dispose()
            m80_top = m80_top + 90
        Else
            m80_top = m80_top + 11
        End If


        ' Only Label1, the name1 field, is printed as the shop name. Label2 is shown on the form
        ' but is not drawn here.
        e.Graphics.DrawString(Label1.Text, _font_size_sum_str, Brushes.Black, m80_left, m80_top)
        m80_top = m80_top + 17
        e.Graphics.DrawString(Label5.Text, _font_size_str, Brushes.Black, m80_left, m80_top)
        m80_top = m80_top + 17
        e.Graphics.DrawString(Label6.Text, _font_size_str, Brushes.Black, m80_left, m80_top)

        ' Example with a logo: name at 90, address at 107, hotline at 124, title at 151, table at
        ' 181, "Vào" at 201, "Ra" at 221, column headers at 251 and the first item at 271.
        m80_top = m80_top + 27
        e.Graphics.DrawString("PHIẾU THANH TOÁN", _font_size_sum2_str, Brushes.Black, 27, m80_top)
        m80_top = m80_top + 30
        e.Graphics.DrawString(lbl_ban.Text, _font_size_sum_str, Brushes.Black, 0, m80_top)
        m80_top = m80_top + 20
        e.Graphics.DrawString("Vào:", _font_size_str, Brushes.Black, 0, m80_top)
        e.Graphics.DrawString(lbl_giovao.Text, _font_size_str, Brushes.Black, 30, m80_top)
        m80_top = m80_top + 20
        e.Graphics.DrawString("Ra:", _font_size_str, Brushes.Black, 0, m80_top)
        e.Graphics.DrawString(lbl_giora.Text, _font_size_str, Brushes.Black, 30, m80_top)
        m80_top = m80_top + 30
        e.Graphics.DrawString("Món", _font_size_sum_str, Brushes.Black, m80_left, m80_top)
        e.Graphics.DrawString("Giá", _font_size_sum_str, Brushes.Black, m80_left_don_gia, m80_top)
        e.Graphics.DrawString("SL", _font_size_sum_str, Brushes.Black, m80_left_so_luong, m80_top)
        e.Graphics.DrawString("T.Tiền", _font_size_sum_str, Brushes.Black, m80_left_thanh_tien, m80_top)
        m80_top = m80_top + 20
        'in du lieu tu gridview
        Dim i As Integer
        For i = 0 To grv_bill.RowCount - 1
            If Not (i = grv_bill.RowCount - 1) Then
                ' Cells 3, 5, 6 and 7 are read by position. The item text is cut to its first 13
                ' characters so it does not run into the price column.
                e.Graphics.DrawString(Mid(CStr(grv_bill.Rows(i).Cells(3).Value), 1, 13), _font_size_str, Brushes.Black, m80_left, m80_top)
                e.Graphics.DrawString(CStr(grv_bill.Rows(i).Cells(5).Value), _font_size_str, Brushes.Black, m80_left_don_gia, m80_top)
                e.Graphics.DrawString(CStr(grv_bill.Rows(i).Cells(6).Value), _font_size_str, Brushes.Black, m80_left_so_luong, m80_top)
                e.Graphics.DrawString(CStr(grv_bill.Rows(i).Cells(7).Value), _font_size_str, Brushes.Black, m80_left_thanh_tien, m80_top)
                m80_top = m80_top + 20
            Else
                ' A 2-unit rule separates the items from the totals. Column 3 of the last row is
                ' printed as the caption, and lbl_tong_bill is printed at x 110 in 11-point bold.
                Dim pen_dam As Pen = New Pen(Color.Black, 2)
                Dim p_dau As Point = New Point(5, m80_top)
                Dim p_cuoi As Point = New Point(230, m80_top)
                e.Graphics.DrawLine(pen_dam, p_dau, p_cuoi)
                m80_top = m80_top + 5

                e.Graphics.DrawString(Mid(CStr(grv_bill.Rows(i).Cells(3).Value), 1, 13), _font_size_sum3_str, Brushes.Black, m80_left, m80_top)

                e.Graphics.DrawString(lbl_tong_bill.Text, _font_size_sum3_str, Brushes.Black, 110, m80_top)
                ' The 40-unit step leaves room for the taller bold totals line before the closing
                ' rule.
                m80_top = m80_top + 40
            End If

        Next
        ' The footer is a thin rule, the thank-you line, a credit line and a final rule, with 5
        ' and 20 unit steps between them.
        pl = New Pen(Color.Black, 1)
        pstt = New Point(5, m80_top)
        pr = New Point(230, m80_top)
        e.Graphics.DrawLine(pl, pstt, pr)
        m80_top = m80_top + 5
        e.Graphics.DrawString("Xin cảm ơn và hẹn gặp lại quý khách!", _font_size_sum_str, Brushes.Black, m80_left, m80_top)
        m80_top = m80_top + 20
        'Lay vi tri xuong dong
        e.Graphics.DrawString("Giải pháp được cung cấp bởi Teldeza.example", _font_size_str_i, Brushes.Black, m80_left, m80_top)
        m80_top = m80_top + 20
        p1 = New Point(5, m80_top)
        p2 = New Point(230, m80_top)
        e.Graphics.DrawLine(pl, p1, p2)

    End Sub
    ''' <summary>
    ''' The narrow layout follows the same steps and offsets as the k80 handler. It drops the
    ''' unit-price column, keeps rules within x 5 to 190, and draws the title at x 0.
    ''' </summary>
    Private Sub print_now_k57_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles print_now_k57.PrintPage
        'thêm lib using System.Drawing.Printing;

        Dim _font_size_str As Font = New Font("Arial", 9)
        Dim _font_size_sum_str As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim _font_size_sum3_str As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim _font_size_sum2_str As Font = New Font("Arial", 13, FontStyle.Bold)
        Dim _font_size_str_i As Font = New Font("Arial", 9, FontStyle.Italic)
        Dim Form As New StringFormat
        Dim pl As Pen
        Dim p1 As Point
        Dim p2 As Point
        Dim pstt As Point
        Dim pr As Point
        'khai báo biến kiểu số
        Dim m57_left As New Integer()
        Dim m57_top As New Integer()
        Dim m57_left_don_gia As New Integer()
        Dim m57_left_so_luong As New Integer()
        Dim m57_left_thanh_tien As New Integer()
        'GET VỊ TRÍ TO LEFT
        m57_left = 0
        ' Only m57_left_don_gia (90) and m57_left_so_luong (130) are used for drawing. They
        ' position the quantity and amount columns.
        m57_left_don_gia = 90
        m57_left_so_luong = 130
        m57_left_thanh_tien = 170
        m57_top = 0
        Form.Alignment = StringAlignment.Center
        ' The logo is placed the same way as in the wider layout. Text starts at y 90 with a logo
        ' and at 11 without one.
        If PictureBox1.ImageLocation IsNot Nothing AndAlso FileIO.FileSystem.FileExists(PictureBox1.ImageLocation.ToString) Then
            Dim im As System.Drawing.Image
            im = System.Drawing.Image.FromFile(PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(im, 79, 5, 79, 79)
            im.Dispose()
            m57_top = m57_top + 90
        Else
            m57_top = m57_top + 11
        End If


        e.Graphics.DrawString(Label1.Text, _font_size_sum_str, Brushes.Black, m57_left, m57_top)
        m57_top = m57_top + 17
        e.Graphics.DrawString(Label5.Text, _font_size_str, Brushes.Black, m57_left, m57_top)
        m57_top = m57_top + 17
        e.Graphics.DrawString(Label6.Text, _font_size_str, Brushes.Black, m57_left, m57_top)

        m57_top = m57_top + 27
        ' The title starts at the left edge here, while the wider layout indents it to x 27.
        e.Graphics.DrawString("PHIẾU THANH TOÁN", _font_size_sum2_str, Brushes.Black, m57_left, m57_top)
        m57_top = m57_top + 30
        e.Graphics.DrawString(lbl_ban.Text, _font_size_sum_str, Brushes.Black, 0, m57_top)
        m57_top = m57_top + 20
        e.Graphics.DrawString("Vào:", _font_size_str, Brushes.Black, 0, m57_top)
        e.Graphics.DrawString(lbl_giovao.Text, _font_size_str, Brushes.Black, 30, m57_top)
        m57_top = m57_top + 20
        e.Graphics.DrawString("Ra:", _font_size_str, Brushes.Black, 0, m57_top)
        e.Graphics.DrawString(lbl_giora.Text, _font_size_str, Brushes.Black, 30, m57_top)
        m57_top = m57_top + 30
        e.Graphics.DrawString("Món", _font_size_sum_str, Brushes.Black, m57_left, m57_top)
        e.Graphics.DrawString("SL", _font_size_sum_str, Brushes.Black, m57_left_don_gia, m57_top)
        e.Graphics.DrawString("T.Tiền", _font_size_sum_str, Brushes.Black, m57_left_so_luong, m57_top)
        m57_top = m57_top + 20
        'in du lieu tu gridview
        Dim i As Integer
        ' The last grid row is again the totals line rather than an item. A grid with a single row
        ' therefore prints no items, only that row's caption and the total.
        For i = 0 To grv_bill.RowCount - 1
            If Not (i = grv_bill.RowCount - 1) Then
                e.Graphics.DrawString(Mid(CStr(grv_bill.Rows(i).Cells(3).Value), 1, 13), _font_size_str, Brushes.Black, m57_left, m57_top)
                ' Cell 6 goes under "SL" at x 90, and cell 7 goes under "T.Tiền" at x 130. Cell 5
                ' is not printed in this layout.
                e.Graphics.DrawString(CStr(grv_bill.Rows(i).Cells(6).Value), _font_size_str, Brushes.Black, m57_left_don_gia, m57_top)
                e.Graphics.DrawString(CStr(grv_bill.Rows(i).Cells(7).Value), _font_size_str, Brushes.Black, m57_left_so_luong, m57_top)
                m57_top = m57_top + 20
            Else
                Dim pen_dam As Pen = New Pen(Color.Black, 2)
                Dim p_dau As Point = New Point(5, m57_top)
                Dim p_cuoi As Point = New Point(190, m57_top)
                e.Graphics.DrawLine(pen_dam, p_dau, p_cuoi)
                m57_top = m57_top + 5

                e.Graphics.DrawString(Mid(CStr(grv_bill.Rows(i).Cells(3).Value), 1, 13), _font_size_sum3_str, Brushes.Black, m57_left, m57_top)

                ' The total is drawn at x 90, nearer the left edge than the wider layout's 110, to
                ' stay within the narrow paper.
                e.Graphics.DrawString(lbl_tong_bill.Text, _font_size_sum3_str, Brushes.Black, 90, m57_top)
                m57_top = m57_top + 40
            End If

        Next
        pl = New Pen(Color.Black, 1)
        pstt = New Point(5, m57_top)
        pr = New Point(190, m57_top)
        e.Graphics.DrawLine(pl, pstt, pr)
        m57_top = m57_top + 5
        ' The thank-you text is shorter than in the wider layout, so it fits within the narrow
        ' rules.
        e.Graphics.DrawString("Xin cảm ơn và hẹn gặp lại !", _font_size_sum_str, Brushes.Black, m57_left, m57_top)
        m57_top = m57_top + 20
        'Lay vi tri xuong dong
        e.Graphics.DrawString("Giải pháp của Teldeza.example", _font_size_str_i, Brushes.Black, m57_left, m57_top)
        m57_top = m57_top + 20
        p1 = New Point(5, m57_top)
        p2 = New Point(190, m57_top)
        e.Graphics.DrawLine(pl, p1, p2)

    End Sub
End Class
