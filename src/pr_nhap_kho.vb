' Prints a goods-receipt slip from the rows of grv_bill. On load, the form copies the header text
' and logo path from Form1's controls and stores the current day, month and year in labels. The
' print button then picks one of two PrintDocument objects based on Form1's paper and printer
' settings. Both PrintPage handlers draw the same one-page layout from top to bottom, tracking a
' running y cursor in c_Total; the centered handler shifts every x by 120. The grid's last row is
' printed as a summary line rather than an item, and closing or printing hands the windows back by
' maximizing QL_ban_hang and restoring Nhap_kho_nl.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.FileIO
Public Class pr_nhap_kho
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection()
    Dim sqlCmd As New SqlCommand()
    Dim sqlAdap As New SqlDataAdapter()
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim bole_alowprint As Boolean = False
    Dim adress1, adress2 As String
    Private WithEvents print_now As New PrintDocument
    Private WithEvents print_now_center As New PrintDocument
    ''' <summary>
    ''' Hands the windows back the same way as after printing, but prints nothing.
    ''' </summary>
    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        QL_ban_hang.WindowState = FormWindowState.Maximized
        Nhap_kho_nl.WindowState = FormWindowState.Normal
        Nhap_kho_nl.Focus()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills every label the print handlers read. The date is captured here, so a slip printed
    ''' after midnight still carries the day the form was opened.
    ''' </summary>
    Private Sub pr_nhap_kho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        lbl_ngay.Text = Now.Day
        lbl_thang.Text = Now.Month
        lbl_nam.Text = Now.Year
        bole_alowprint = True
        Label1.Text = Form1.lbl_name1.Text
        Label2.Text = Form1.lbl_name2.Text
        Label3.Text = Form1.lbl_mst.Text
        Label4.Text = Form1.lbl_bank.Text
        Label5.Text = Form1.lbl_diachi.Text
        Label6.Text = Form1.lbl_hotline.Text
        ' Only a path that exists on disk is loaded into this form's picture box; otherwise its
        ' location is cleared. Both print handlers check this form's ImageLocation again before
        ' drawing a logo.
        If (FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString)) Then
            Me.PictureBox1.Load(Form1.PictureBox1.ImageLocation.ToString)
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            Me.PictureBox1.ImageLocation = ""
        End If
    End Sub

    Private Sub bt_in_don_Click(sender As Object, e As EventArgs) Handles bt_in_don.Click
        Dim pageSet As New PageSettings
        ' Margins are in hundredths of an inch, so 5 means 0.05 inch. Neither handler reads
        ' MarginBounds; both draw at fixed coordinates from the page's graphics origin.
        pageSet.Margins.Top = 5
        pageSet.Margins.Left = 5
        ' Both settings must match exactly as text. Paper "1" with machine "2" selects the layout
        ' shifted 120 units right; any other pair, e.g. "1" and "1", uses print_now.
        If (Form1.tx_pr_paper.Text = "1" And Form1.tx_pr_machine.Text = "2") Then
            print_now_center.DefaultPageSettings = pageSet
            print_now_center.Print()
        Else
            print_now.DefaultPageSettings = pageSet
            print_now.Print()
        End If
        ' Runs only after Print() returns; the same window hand-back as bt_dong_Click then closes
        ' this form.
        QL_ban_hang.WindowState = FormWindowState.Maximized
        Nhap_kho_nl.WindowState = FormWindowState.Normal
        Nhap_kho_nl.Focus()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Left-aligned layout. Everything is placed at absolute x positions with a y cursor that only
    ''' grows. HasMorePages is never set, so the whole slip is drawn on a single page whatever the
    ''' number of grid rows.
    ''' </summary>
    Private Sub print_now_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles print_now.PrintPage
        Dim f10 As New Font("Arial", 12)
        Dim f10b As New Font("Arial", 12, FontStyle.Bold)
        Dim f10i As New Font("Arial", 12, FontStyle.Italic)
        Dim f11b As New Font("Arial", 13, FontStyle.Bold)
        Dim FontBold9 As New Font("Arial", 12, FontStyle.Bold)
        Dim FontBold11 As New Font("Arial", 15, FontStyle.Bold)
        ' Each header string and the cells below it share one x. Cells(0) goes under the first
        ' column and Cells(2) to Cells(6) under the next five; Cells(1) is never printed.
        Dim c_stt As Integer = 15
        Dim c_mahang As Integer = 50
        Dim c_tenhang As Integer = 250
        Dim c_dvt As Integer = 310
        Dim c_gia As Integer = 390
        Dim c_soluong As Integer = 450
        ' Worked header: y runs 5, 30, 55, 75, 95, 115 for Label1 to Label6, then the title sits
        ' at 175 and the next block starts at 205.
        Dim c_Total As Integer = 5
        Dim c_Total2 As Integer = 0
        Dim objformat As New StringFormat
        objformat.Alignment = StringAlignment.Center

        ' The logo is reread from disk for each page. Using disposes the Image so Image.FromFile
        ' does not leave the file locked.
        If (FileIO.FileSystem.FileExists(Me.PictureBox1.ImageLocation.ToString)) Then
            Using Image As Image = Image.FromFile((Me.PictureBox1.ImageLocation.ToString))
                e.Graphics.DrawImage(Image, 20, 20, 90, 90)
            End Using
        End If
        e.Graphics.DrawString(Label1.Text, f11b, Brushes.Black, 130, c_Total)
        c_Total += 25
        e.Graphics.DrawString(Label2.Text, f11b, Brushes.Black, 130, c_Total)
        c_Total += 25
        e.Graphics.DrawString(Label3.Text, f10, Brushes.Black, 130, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label4.Text, f10, Brushes.Black, 130, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label5.Text, f10, Brushes.Black, 130, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label6.Text, f10, Brushes.Black, 130, c_Total)

        ' The step of 60 leaves room below both the last company line and the 90-unit logo, which
        ' spans y 20 to 110.
        c_Total += 60
        e.Graphics.DrawString(Label7.Text, FontBold11, Brushes.Black, 160, c_Total)
        c_Total += 30
        ' Names of one character or fewer count as empty, in which case the seller block is
        ' skipped and the table follows the title directly. The address shares the name's row,
        ' while the phone gets its own row 25 lower only when it has more than one character.
        If (tx_name.TextLength > 1) Then
            e.Graphics.DrawString("Người bán:", f10, Brushes.Black, c_stt, c_Total)
            e.Graphics.DrawString(tx_name.Text, f10b, Brushes.Black, 100, c_Total)
            If (tx_diachi.TextLength > 1) Then
                e.Graphics.DrawString("Địa chỉ:", f10, Brushes.Black, 250, c_Total)
                e.Graphics.DrawString(tx_diachi.Text, f10b, Brushes.Black, 310, c_Total)
            End If
            If (tx_dt.TextLength > 1) Then
                c_Total += 25
                e.Graphics.DrawString("Điện thoại:", f10, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(tx_dt.Text, f10b, Brushes.Black, 100, c_Total)
            End If
            c_Total += 30
        End If
        ' With no seller block, this header row sits at y 205 and its rule at 225.
        e.Graphics.DrawString("STT", f10b, Brushes.Black, c_stt, c_Total)
        e.Graphics.DrawString("Tên hàng hóa", f10b, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString("ĐVT", f10b, Brushes.Black, c_tenhang, c_Total)
        e.Graphics.DrawString("Giá", f11b, Brushes.Black, c_dvt, c_Total)
        e.Graphics.DrawString("SL", f11b, Brushes.Black, c_gia, c_Total)
        e.Graphics.DrawString("T.Tiền", f11b, Brushes.Black, c_soluong, c_Total)
        c_Total += 20
        Dim bor As New Pen(Color.Black, 1.0)
        Dim p1 As New Point(15, c_Total)
        Dim p3 As New Point(535, c_Total)
        e.Graphics.DrawLine(bor, p1, p3)
        ' c_Total2 keeps the header rule's y so the side borders drawn after the summary row can
        ' run from it downward.
        c_Total2 = c_Total
        c_Total += 5

        Dim bo_ko_dau As New Pen(Color.Black, 1.0)
        ' Rows are read straight from the grid in display order, index 0 to RowCount - 1. With
        ' zero rows, nothing is drawn below the header rule, including the side borders.
        For index As Integer = 0 To grv_bill.RowCount - 1 Step +1
            If (index <> grv_bill.RowCount - 1) Then
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(0).Value, f10, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(Mid(grv_bill.Rows(index).Cells(2).Value, 1, 29), f10, Brushes.Black, c_mahang, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(3).Value, f10, Brushes.Black, c_tenhang, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(4).Value, f10, Brushes.Black, c_dvt, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(5).Value, f10, Brushes.Black, c_gia, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(6).Value, f10, Brushes.Black, c_soluong, c_Total)
                ' A separator goes at the top of each item row after the first, because the header
                ' rule already sits above row 0.
                If (index <> 0) Then
                    Dim p22 As New Point(15, c_Total)
                    Dim p24 As New Point(535, c_Total)
                    e.Graphics.DrawLine(bo_ko_dau, p22, p24)
                End If

                c_Total += 20
            Else
                ' Draws the summary row: a rule 3 units below the last item, then Cells(2) cut to
                ' 13 characters at the left and Cells(6) at x 410. Example: two items with no
                ' seller sit at y 230 and 250, the rule falls at 273, the summary text at 275 and
                ' the bottom rule at 300.
                Dim p22 As New Point(15, c_Total + 3)
                Dim p24 As New Point(535, c_Total + 3)
                e.Graphics.DrawLine(bor, p22, p24)
                c_Total += 5
                e.Graphics.DrawString(Mid(grv_bill.Rows(index).Cells(2).Value, 1, 13), FontBold9, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(6).Value, FontBold9, Brushes.Black, 410, c_Total)
                c_Total += 25
                p22 = New Point(15, c_Total)
                p24 = New Point(535, c_Total)
                e.Graphics.DrawLine(bo_ko_dau, p22, p24)

                ' Side borders run from the header rule down to the bottom rule to close the table
                ' box. They are drawn only in this branch, so they appear only when the loop
                ' reaches the last row.
                Dim p23 As New Point(15, c_Total2)
                Dim p25 As New Point(15, c_Total)
                e.Graphics.DrawLine(bor, p23, p25)
                Dim p26 As New Point(535, c_Total2)
                Dim p28 As New Point(535, c_Total)
                e.Graphics.DrawLine(bor, p26, p28)

            End If

        Next
        ' The date line joins the Label13, Label14 and Label15 captions with the day, month and
        ' year stored at load. It starts 20 units to the right of the third column.
        c_Total += 25
        e.Graphics.DrawString(Label13.Text & " " & lbl_ngay.Text & " " & Label14.Text & " " & lbl_thang.Text & " " & Label15.Text & " " & lbl_nam.Text, f10i, Brushes.Black, c_tenhang + 20, c_Total)
        c_Total += 25

        ' Two captions share this row at the second and fourth column x. The 79-unit step below
        ' leaves blank space before the next pair, which is printed at the same two x positions.
        e.Graphics.DrawString(Label20.Text, f10, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString(Label19.Text, f10, Brushes.Black, c_dvt, c_Total)
        c_Total += 79

        e.Graphics.DrawString(Label21.Text, f10, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString(Label22.Text, f10, Brushes.Black, c_dvt, c_Total)
        c_Total += 50

        ' A closing rule 50 units below the last caption ends the slip.
        Dim p112 As New Point(15, c_Total)
        Dim p114 As New Point(535, c_Total)
        e.Graphics.DrawLine(bo_ko_dau, p112, p114)
        ' Fonts, pens and the StringFormat are GDI+ resources created for each page; they are
        ' released here once drawing ends.
        f10.Dispose()
        f10b.Dispose()
        f10i.Dispose()
        f11b.Dispose()
        FontBold9.Dispose()
        FontBold11.Dispose()
        bor.Dispose()
        bo_ko_dau.Dispose()
        objformat.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the same layout as print_now_PrintPage with center_andsideu added to every x, so the
    ''' table spans 135 to 655 instead of 15 to 535. All y positions are identical.
    ''' </summary>
    Private Sub print_now_center_PrintPage(sender As Object, e As PrintPageEventArgs) Handles print_now_center.PrintPage
        Dim f10 As New Font("Arial", 12)
        Dim f10b As New Font("Arial", 12, FontStyle.Bold)
        Dim f10i As New Font("Arial", 12, FontStyle.Italic)
        Dim f11b As New Font("Arial", 13, FontStyle.Bold)
        Dim FontBold9 As New Font("Arial", 12, FontStyle.Bold)
        Dim FontBold11 As New Font("Arial", 15, FontStyle.Bold)

        ' The offset applies to every fixed x as well as to the column positions, e.g. the logo
        ' lands at 140 and the summary amount at 530.
        Dim center_andsideu As Integer = 120
        Dim c_stt As Integer = 15 + center_andsideu
        Dim c_mahang As Integer = 50 + center_andsideu
        Dim c_tenhang As Integer = 250 + center_andsideu
        Dim c_dvt As Integer = 310 + center_andsideu
        Dim c_gia As Integer = 390 + center_andsideu
        Dim c_soluong As Integer = 450 + center_andsideu
        Dim c_Total As Integer = 5
        Dim c_Total2 As Integer = 0
        Dim objformat As New StringFormat
        objformat.Alignment = StringAlignment.Center

        If (FileIO.FileSystem.FileExists(Me.PictureBox1.ImageLocation.ToString)) Then
            Using Image As Image = Image.FromFile((Me.PictureBox1.ImageLocation.ToString))
                e.Graphics.DrawImage(Image, 20 + center_andsideu, 20, 90, 90)
            End Using
        End If
        e.Graphics.DrawString(Label1.Text, f11b, Brushes.Black, 130 + center_andsideu, c_Total)
        c_Total += 25
        e.Graphics.DrawString(Label2.Text, f11b, Brushes.Black, 130 + center_andsideu, c_Total)
        c_Total += 25
        e.Graphics.DrawString(Label3.Text, f10, Brushes.Black, 130 + center_andsideu, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label4.Text, f10, Brushes.Black, 130 + center_andsideu, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label5.Text, f10, Brushes.Black, 130 + center_andsideu, c_Total)
        c_Total += 20
        e.Graphics.DrawString(Label6.Text, f10, Brushes.Black, 130 + center_andsideu, c_Total)

        c_Total += 60
        e.Graphics.DrawString(Label7.Text, FontBold11, Brushes.Black, 160 + center_andsideu, c_Total)
        c_Total += 30
        ' The seller block follows the same rules as the left layout; its labels use c_stt, which
        ' already includes the offset.
        If (tx_name.TextLength > 1) Then
            e.Graphics.DrawString("Người bán:", f10, Brushes.Black, c_stt, c_Total)
            e.Graphics.DrawString(tx_name.Text, f10b, Brushes.Black, 100 + center_andsideu, c_Total)
            If (tx_diachi.TextLength > 1) Then
                e.Graphics.DrawString("Địa chỉ:", f10, Brushes.Black, 250 + center_andsideu, c_Total)
                e.Graphics.DrawString(tx_diachi.Text, f10b, Brushes.Black, 310 + center_andsideu, c_Total)
            End If
            If (tx_dt.TextLength > 1) Then
                c_Total += 25
                e.Graphics.DrawString("Điện thoại:", f10, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(tx_dt.Text, f10b, Brushes.Black, 100 + center_andsideu, c_Total)
            End If
            c_Total += 30
        End If
        e.Graphics.DrawString("STT", f10b, Brushes.Black, c_stt, c_Total)
        e.Graphics.DrawString("Tên hàng hóa", f10b, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString("ĐVT", f10b, Brushes.Black, c_tenhang, c_Total)
        e.Graphics.DrawString("Giá", f11b, Brushes.Black, c_dvt, c_Total)
        e.Graphics.DrawString("SL", f11b, Brushes.Black, c_gia, c_Total)
        e.Graphics.DrawString("T.Tiền", f11b, Brushes.Black, c_soluong, c_Total)
        c_Total += 20
        Dim bor As New Pen(Color.Black, 1.0)
        Dim p1 As New Point(15 + center_andsideu, c_Total)
        Dim p3 As New Point(535 + center_andsideu, c_Total)
        e.Graphics.DrawLine(bor, p1, p3)
        c_Total2 = c_Total
        c_Total += 5

        Dim bo_ko_dau As New Pen(Color.Black, 1.0)
        For index As Integer = 0 To grv_bill.RowCount - 1 Step +1
            If (index <> grv_bill.RowCount - 1) Then
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(0).Value, f10, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(Mid(grv_bill.Rows(index).Cells(2).Value, 1, 29), f10, Brushes.Black, c_mahang, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(3).Value, f10, Brushes.Black, c_tenhang, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(4).Value, f10, Brushes.Black, c_dvt, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(5).Value, f10, Brushes.Black, c_gia, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(6).Value, f10, Brushes.Black, c_soluong, c_Total)
                If (index <> 0) Then
                    Dim p22 As New Point(15 + center_andsideu, c_Total)
                    Dim p24 As New Point(535 + center_andsideu, c_Total)
                    e.Graphics.DrawLine(bo_ko_dau, p22, p24)
                End If

                c_Total += 20
            Else
                Dim p22 As New Point(15 + center_andsideu, c_Total + 3)
                Dim p24 As New Point(535 + center_andsideu, c_Total + 3)
                e.Graphics.DrawLine(bor, p22, p24)
                c_Total += 5
                e.Graphics.DrawString(Mid(grv_bill.Rows(index).Cells(2).Value, 1, 13), FontBold9, Brushes.Black, c_stt, c_Total)
                e.Graphics.DrawString(grv_bill.Rows(index).Cells(6).Value, FontBold9, Brushes.Black, 410 + center_andsideu, c_Total)
                c_Total += 25
                ' Reuses the header rule's two points for the bottom rule. The header rule is
                ' already drawn by this point, so reassigning them changes nothing above.
                p1 = New Point(15 + center_andsideu, c_Total)
                p3 = New Point(535 + center_andsideu, c_Total)
                e.Graphics.DrawLine(bo_ko_dau, p1, p3)

                Dim p23 As New Point(15 + center_andsideu, c_Total2)
                Dim p25 As New Point(15 + center_andsideu, c_Total)
                e.Graphics.DrawLine(bor, p23, p25)
                Dim p26 As New Point(535 + center_andsideu, c_Total2)
                Dim p28 As New Point(535 + center_andsideu, c_Total)
                e.Graphics.DrawLine(bor, p26, p28)

            End If

        Next
        c_Total += 25
        ' c_tenhang already includes the offset, so the date starts at x 390.
        e.Graphics.DrawString(Label13.Text & " " & lbl_ngay.Text & " " & Label14.Text & " " & lbl_thang.Text & " " & Label15.Text & " " & lbl_nam.Text, f10i, Brushes.Black, c_tenhang + 20, c_Total)
        c_Total += 25

        e.Graphics.DrawString(Label20.Text, f10, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString(Label19.Text, f10, Brushes.Black, c_dvt, c_Total)
        c_Total += 79

        e.Graphics.DrawString(Label21.Text, f10, Brushes.Black, c_mahang, c_Total)
        e.Graphics.DrawString(Label22.Text, f10, Brushes.Black, c_dvt, c_Total)
        c_Total += 50

        ' The closing rule is shifted by the same offset as the table.
        Dim p112 As New Point(15 + center_andsideu, c_Total)
        Dim p114 As New Point(535 + center_andsideu, c_Total)
        e.Graphics.DrawLine(bo_ko_dau, p112, p114)
    End Sub
End Class
