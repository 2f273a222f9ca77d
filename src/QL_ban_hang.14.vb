' Prints a sales receipt by drawing text and lines straight onto the print page, and handles menu
' items, timers and grid clicks that open the material, stock-entry, room and price forms or
' reload material and room data into grids. Printing reads this form's labels and text boxes, the
' ordered-items grid and the form-level totals and time-charge fields, so all of them must be
' filled before printing starts. The loaders share the form-level connection, adapter, query
' string and table, and Load_nl runs whatever query is in sqlStr, so the group click handler must
' set sqlStr first.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out the receipt top to bottom with y0 as a running vertical cursor: every block draws
    ''' at the current y0 and then advances it by its own height. Item columns are right-aligned at
    ''' x 170, 200 and 270, and totals at 280. The whole receipt goes on one page because
    ''' HasMorePages is never set.
    ''' </summary>
    Private Sub print_now_k80_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_k80.PrintPage

        '( size chinh 330 * 330 - > 3 inch )
        Dim pen1 As Pen
        Dim pen2 As Pen
        'Bat dau cai bill
        Dim font_normal As New Font("Arial", 9)
        Dim font_big As New Font("Arial", 9, FontStyle.Bold)
        Dim font_bigger As New Font("Arial", 11, FontStyle.Bold)
        Dim font_max As New Font("Arial", 13, FontStyle.Bold)
        Dim font_tagname As New Font("Arial", 9, FontStyle.Italic)
        Dim font_tille_bigger As New Font("Arial", 12, FontStyle.Bold)
        Dim fontsmal As New Font("Arial", 7)

        '--------- Can giua chu ------------
        Dim stringFormatCenter As New StringFormat()
        stringFormatCenter.Alignment = StringAlignment.Center
        Dim stringFormatFar As New StringFormat()
        stringFormatFar.Alignment = StringAlignment.Far
        '-----------------------------------

        Dim lineStart As New Point
        Dim lineStart2 As New Point
        Dim lineEnd As New Point
        Dim lineEnd2 As New Point
        Dim strSoluongNV As String
        Dim x As Integer = 4
        Dim xTextRight As Integer = 170
        Dim xTextRight2 As Integer = 200
        Dim xTextRight3 As Integer = 270
        Dim y0 As Integer = 0
        Dim YPlus As Integer
        ' Right edge for the total, cash-given and change amounts, slightly right of the item
        ' amount column at 270.
        YPlus = 280

        ' The logo is read from the path in Form1's picture box and drawn as a 79 by 79 square, so
        ' the text starts 90 units down; with no file the header starts at 11.
        If FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) Then
            Dim logo_hinh As Image = Bitmap.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(logo_hinh, 79, 5, 79, 79)
            y0 += 90
        Else
            y0 += 11
        End If
        ' In ten tieu de
        e.Graphics.DrawString(Form1.lbl_name1.Text, font_tille_bigger, Brushes.Black, x, y0)
        y0 += 25

        e.Graphics.DrawString(Form1.lbl_diachi.Text, font_normal, Brushes.Black, x, y0)
        y0 += 17
        e.Graphics.DrawString(Form1.lbl_hotline.Text, font_normal, Brushes.Black, x, y0)
        y0 += 27
        ' In ten bill
        e.Graphics.DrawString(title_bill, font_max, Brushes.Black, 27, y0)

        y0 += 30
        ' In tien do Y
        ' In ban chon
        e.Graphics.DrawString(lbl_banchon.Text, font_big, Brushes.Black, x, y0)
        ' The small "MS" tag and the table code sit beside the table name, 2 units lower so the
        ' smaller font lines up with it.
        e.Graphics.DrawString("MS", fontsmal, Brushes.Black, 108, y0 + 2)
        e.Graphics.DrawString(lbl_ms_ban_chon.Text, fontsmal, Brushes.Black, 130, y0 + 2)

        y0 += 20
        ' In gio vao
        strSoluongNV = "Vào:"
        e.Graphics.DrawString(strSoluongNV, font_normal, Brushes.Black, x, y0)
        e.Graphics.DrawString(lbl_gio_batdau.Text, font_normal, Brushes.Black, 30, y0)

        y0 += 20
        ' In gio ra
        strSoluongNV = "Ra:"
        e.Graphics.DrawString(strSoluongNV, font_normal, Brushes.Black, x, y0)
        e.Graphics.DrawString(lbl_gioketthuc.Text, font_normal, Brushes.Black, 30, y0)

        y0 += 30
        ' In ten mat hanh
        e.Graphics.DrawString("SP dịch vụ", font_big, Brushes.Black, x, y0)
        ' With the far-aligned format, the x given is where each heading ends, so headings line up
        ' over the right-aligned values below them.
        e.Graphics.DrawString("Giá", font_big, Brushes.Black, xTextRight, y0, stringFormatFar)
        e.Graphics.DrawString("SL", font_big, Brushes.Black, xTextRight2, y0, stringFormatFar)
        e.Graphics.DrawString("T.Tiền", font_big, Brushes.Black, xTextRight3, y0, stringFormatFar)

        y0 += 20
        pen1 = New Pen(Color.Black, 1)
        lineStart = New Point(5, y0)
        lineEnd = New Point(270, y0)
        ' pen1 stays dashed and is reused for the separator above the total; pen2 draws the two
        ' solid lines at the end.
        pen1.DashStyle = Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(pen1, lineStart, lineEnd)

        y0 += 5
        '------------ In data ---------------
        For i = 0 To gr_menu_goi.RowCount - 1 'mac dinh

            ' The grid's last row is never printed.
            If (i <> gr_menu_goi.RowCount - 1) Then

                ' check_tenin80 runs first because the name is printed from tenin1 and tenin2
                ' afterwards; a non-empty tenin2 adds a second name line only 15 units below the
                ' first.
                check_tenin80(gr_menu_goi.Rows(i).Cells(3).Value)
                ' In ten mat hanh

                e.Graphics.DrawString(tenin1, font_normal, Brushes.Black, x, y0)
                e.Graphics.DrawString(gr_menu_goi.Rows(i).Cells(5).Value, font_normal, Brushes.Black, xTextRight, y0, stringFormatFar)
                e.Graphics.DrawString(gr_menu_goi.Rows(i).Cells(6).Value, font_normal, Brushes.Black, xTextRight2, y0, stringFormatFar)
                e.Graphics.DrawString(gr_menu_goi.Rows(i).Cells(7).Value, font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
                y0 += 20
                If tenin2 <> "" Then
                    y0 -= 5
                    e.Graphics.DrawString(tenin2, font_normal, Brushes.Black, x, y0)
                    y0 += 20

                End If
            End If

        Next

        ' Up to four time-charge lines follow the items. Each prints only when its title is set,
        ' with price times hours and the amount on the line below it. For example, gia1 50000 and
        ' gio_kh1 2 print "50,000 x 2".
        If title_kh1 <> "" Then

            e.Graphics.DrawString(title_kh1, font_normal, Brushes.Black, x, y0)
            y0 += 15
            e.Graphics.DrawString(Format(gia1, "#,#") & " x " & gio_kh1, font_normal, Brushes.Black, xTextRight2, y0, stringFormatFar)
            e.Graphics.DrawString(Format(tien_kh1, "#,#"), font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20

        End If
        If title_kh2 <> "" Then
            e.Graphics.DrawString(title_kh2, font_normal, Brushes.Black, x, y0)
            y0 += 15
            e.Graphics.DrawString(Format(gia2, "#,#") & " x " & gio_kh2, font_normal, Brushes.Black, xTextRight2, y0, stringFormatFar)
            e.Graphics.DrawString(Format(tien_kh2, "#,#"), font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20

        End If
        If title_kh3 <> "" Then
            e.Graphics.DrawString(title_kh3, font_normal, Brushes.Black, x, y0)
            y0 += 15
            e.Graphics.DrawString(Format(gia3, "#,#") & " x " & gio_kh3, font_normal, Brushes.Black, xTextRight2, y0, stringFormatFar)
            e.Graphics.DrawString(Format(tien_kh3, "#,#"), font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20

        End If
        If title_kh4 <> "" Then
            e.Graphics.DrawString(title_kh4, font_normal, Brushes.Black, x, y0)
            y0 += 15
            e.Graphics.DrawString(Format(gia4, "#,#") & " x " & gio_kh4, font_normal, Brushes.Black, xTextRight2, y0, stringFormatFar)
            e.Graphics.DrawString(Format(tien_kh4, "#,#"), font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20

        End If

        ' Surcharge, discount and prepaid lines print only when the box holds more than three
        ' characters. For example, "1,000" prints and "500" is left out.
        If tx_phu_thu.Text.Length > 3 Then
            strSoluongNV = "Phụ thu"
            e.Graphics.DrawString(strSoluongNV, font_normal, Brushes.Black, x, y0)
            e.Graphics.DrawString(tx_phu_thu.Text, font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)

            y0 += 20
        End If

        If tx_tien_giam.Text.Length > 3 Then
            ' The percentage shows only when gt_km is positive. For example, gt_km 10 gives "Giảm
            ' 10%" and gt_km 0 gives plain "Giảm". The amount is always shown with a leading
            ' minus.
            If gt_km > 0 Then
                strSoluongNV = "Giảm " & gt_km & "%"
            Else
                strSoluongNV = "Giảm"
            End If

            e.Graphics.DrawString(strSoluongNV, font_normal, Brushes.Black, x, y0)
            e.Graphics.DrawString("-" & tx_tien_giam.Text, font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20
        End If

        If tx_tra_truoc.Text.Length > 3 Then
            strSoluongNV = "Trả trước"
            e.Graphics.DrawString(strSoluongNV, font_normal, Brushes.Black, x, y0)
            e.Graphics.DrawString("-" & tx_tra_truoc.Text, font_normal, Brushes.Black, xTextRight3, y0, stringFormatFar)
            y0 += 20
        End If

        'Tong tien 
        lineStart2 = New Point(5, y0)
        lineEnd2 = New Point(270, y0)

        e.Graphics.DrawLine(pen1, lineStart2, lineEnd2) ' dau gach ngang
        y0 += 5
        ' Mid keeps at most 13 characters, so these short labels print unchanged.
        e.Graphics.DrawString(Mid("Tổng", 1, 13), font_bigger, Brushes.Black, x, y0)
        e.Graphics.DrawString(tx_tong_tien.Text & " VNĐ", font_bigger, Brushes.Black, YPlus, y0, stringFormatFar)

        Dim text_kh_dua As String
        Dim text_thoilai As String
        'tien thoi lai
        If tx_kh_dua.Text <> "" And tx_kh_dua.Text <> "0" Then

            ' Amounts above 999 get thousands separators and smaller ones print as plain numbers.
            ' For example, 1500 becomes "1,500" and 500 stays "500".
            If kh_dua > 999 Then
                text_kh_dua = Format(kh_dua, "#,#")
            Else
                text_kh_dua = kh_dua
            End If

            If thoilai > 999 Then
                text_thoilai = Format(thoilai, "#,#")
            Else
                text_thoilai = thoilai
            End If

            y0 += 25
            e.Graphics.DrawString(Mid("Khách đưa", 1, 13), font_bigger, Brushes.Black, x, y0)
            e.Graphics.DrawString(text_kh_dua & " VNĐ", font_bigger, Brushes.Black, YPlus, y0, stringFormatFar)
            y0 += 25
            e.Graphics.DrawString(Mid("Thối lại", 1, 13), font_bigger, Brushes.Black, x, y0)
            e.Graphics.DrawString(text_thoilai & " VNĐ", font_bigger, Brushes.Black, YPlus, y0, stringFormatFar)


        End If

        ' The gap of 40 is measured from the last line drawn, which is the total or, when cash was
        ' given, the change line.
        y0 += 40

        'Ve 2 duong end dau dep 1
        pen2 = New Pen(Color.Black, 1)
        lineStart = New Point(5, y0)
        lineEnd = New Point(270, y0)
        e.Graphics.DrawLine(pen2, lineStart, lineEnd) ' dau gach ngang


        y0 += 5
        e.Graphics.DrawString("Xin cảm ơn và hẹn gặp lại quý khách!", font_big, Brushes.Black, x, y0)

        y0 += 20
        e.Graphics.DrawString("Giải pháp được cung cấp bởi Teldeza.example", font_tagname, Brushes.Black, x, y0)


        ' Ve 2 duong
        y0 += 20

        lineStart = New Point(5, y0)
        lineEnd = New Point(270, y0)

        e.Graphics.DrawLine(pen2, lineStart, lineEnd) ' dau gach ngang

    End Sub

    Private Sub mm_nhom_nl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_nhom_nl.Click
        ' Shows the form if it is hidden; otherwise restores it from minimised and brings it to
        ' the front instead of opening it again. The other menu handlers below work the same way.
        If Not Add_nhom_nl.Visible Then
            Add_nhom_nl.Show()
        Else
            Add_nhom_nl.WindowState = FormWindowState.Normal
            Add_nhom_nl.Focus()
        End If
    End Sub

    Private Sub mm_nl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_nl.Click
        ' Switches to TabPage8 before showing the material form.
        TabControl1.SelectedTab = TabPage8

        If Not Add_nl.Visible Then
            Add_nl.Show()
        Else
            Add_nl.WindowState = FormWindowState.Normal
            Add_nl.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Fills the material-group grid from nhomnl for the current company and ends with the first
    ''' group's code and name in the selection labels.
    ''' </summary>
    Private Sub Load_nl_nhom()
        sqlStr = "Select * from nhomnl where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Rows.Add runs once for each data row except the last, and row i is then written. This
        ' needs the grid to keep one row after Clear; for example, three groups need two added
        ' rows on top of that one.
        gr_nl_nhom.Rows.Clear()
        ' dt is the form-level table shared with Load_nl, so it is cleared before each fill.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        gr_nl_nhom.Rows.Add()
                    End If
                    gr_nl_nhom.Rows(i).Cells(0).Value = dt.Rows(i)("msnhom")
                    gr_nl_nhom.Rows(i).Cells(1).Value = dt.Rows(i)("tennhom")


                    ' Runs on every pass but always reads row 0, so the first group ends up
                    ' selected.
                    lbl_nl_name_nhom.Text = gr_nl_nhom.Rows(0).Cells(1).Value.ToString
                    lbl_ms_nl_nhom.Text = gr_nl_nhom.Rows(0).Cells(0).Value.ToString

                Next i
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the query already in sqlStr with company, chain and group parameters. The group
    ''' parameter is added even when the query does not use it, so either query form from the group
    ''' click works. Rows are filled with the same add-all-but-last pattern as the group loader.
    ''' </summary>
    Private Sub Load_nl()
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@nhom", lbl_ms_nl_nhom.Text)
        gr_nl.Rows.Clear()
        dt.Clear()

        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        gr_nl.Rows.Add()

                    End If

                    ' The four quantities are copied into form-level fields first and then shown
                    ' with thousands separators in cells 5 to 8.
                    sothuc1 = Format(dt.Rows(i)("giamv"), "")
                    sothuc2 = Format(dt.Rows(i)("huhao"), "")
                    sothuc3 = Format(dt.Rows(i)("soluong"), "")
                    sothuc4 = Format(dt.Rows(i)("soluongnhap"), "")

                    gr_nl.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    gr_nl.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    gr_nl.Rows(i).Cells(2).Value = dt.Rows(i)("images")
                    gr_nl.Rows(i).Cells(3).Value = dt.Rows(i)("code_hang")
                    gr_nl.Rows(i).Cells(4).Value = dt.Rows(i)("dvt")

                    gr_nl.Rows(i).Cells(5).Value = Format(sothuc1, "#,#")
                    gr_nl.Rows(i).Cells(6).Value = Format(sothuc2, "#,#")
                    gr_nl.Rows(i).Cells(7).Value = Format(sothuc3, "#,#")
                    gr_nl.Rows(i).Cells(8).Value = Format(sothuc4, "#,#")

                    'Bat alert
                    If bole_alert Then
                        'alert change row
                        Dim sothuc As Double
                        sothuc = sothuc3
                        ' With alerts on, stock (soluong) above alert_hight turns the row green
                        ' and stock below alert_low turns it red; values in between keep the
                        ' default colour. For example, with limits 10 and 100, stock 5 is red, 150
                        ' is green and 50 is unchanged.
                        If sothuc > alert_hight Then
                            gr_nl.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                        ElseIf sothuc < alert_low Then

                            gr_nl.Rows(i).DefaultCellStyle.ForeColor = Color.Red

                        End If

                    End If


                Next i
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub gr_nl_nhom_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_nl_nhom.MouseClick
        Try
            Dim i As Integer = gr_nl_nhom.CurrentRow.Index
            ' Acts only on rows whose code cell is not empty.
            If Not gr_nl_nhom.Rows(i).Cells(0).Value.ToString = "" Then

                lbl_nl_name_nhom.Text = gr_nl_nhom.Rows(i).Cells(1).Value.ToString
                lbl_ms_nl_nhom.Text = gr_nl_nhom.Rows(i).Cells(0).Value.ToString



                ' An empty group name or "Tất cả" loads every material of the company; any other
                ' name filters by the group code just stored in lbl_ms_nl_nhom.
                If lbl_nl_name_nhom.Text = "" Or lbl_nl_name_nhom.Text = "Tất cả" Then
                    sqlStr = "Select * from nguyenlieu where ms_company=@ms_company"
                Else
                    sqlStr = "Select * from nguyenlieu where nhom=@nhom and ms_company=@ms_company"
                End If
                sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"
                Load_nl()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The timer is stopped first so each start loads the groups only once.
    ''' </summary>
    Private Sub ti_load_nl_nhom_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_nl_nhom.Tick
        ti_load_nl_nhom.Stop()
        Load_nl_nhom()
    End Sub

    Private Sub mm_nhapkho_nl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_nhapkho_nl.Click
        ' The menu sets the stock-entry code to "0" before opening the form, while a double-click
        ' on the list sets it to the chosen row's code.
        lbl_ms_nhapkho.Text = "0"
        TabControl1.SelectedTab = TabPage8
        If Not Nhap_kho_nl.Visible Then
            Nhap_kho_nl.Show()
        Else
            Nhap_kho_nl.WindowState = FormWindowState.Normal
            Nhap_kho_nl.Focus()
        End If
    End Sub

    Private Sub mm_loc_nhapkho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_loc_nhapkho.Click
        TabControl1.SelectedTab = TabPage9
        If Not Search_nhapkho.Visible Then
            Search_nhapkho.Show()
        Else
            Search_nhapkho.WindowState = FormWindowState.Normal
            Search_nhapkho.Focus()
        End If
    End Sub

    Private Sub ti_load_nhapkho_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_nhapkho.Tick
        ti_load_nhapkho.Stop()
        Load_nhapkho()
    End Sub

    Private Sub gr_nhapkho_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_nhapkho.MouseDoubleClick
        Try
            Dim i As Integer = gr_nhapkho.CurrentRow.Index
            If Not gr_nhapkho.Rows(i).Cells(0).Value.ToString = "" Then
                lbl_ms_nhapkho.Text = gr_nhapkho.Rows(i).Cells(0).Value.ToString
                If Not Nhap_kho_nl.Visible Then
                    Nhap_kho_nl.Show()
                Else
                    ' If the form is already open it is closed and shown again, so it opens with
                    ' the newly stored code.
                    Nhap_kho_nl.Close()
                    Nhap_kho_nl.Show()
                End If

            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub mm_dongia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_dongia.Click
        If Not Kindphong.Visible Then
            Kindphong.Show()
        Else
            Kindphong.WindowState = FormWindowState.Normal
            Kindphong.Focus()
        End If
    End Sub

    Private Sub mm_khaibaophong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_khaibaophong.Click
        If Not Phong.Visible Then
            Phong.Show()
        Else
            Phong.WindowState = FormWindowState.Normal
            Phong.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Runs two queries on one open connection: room kinds are bound to gr_kindphong, then room
    ''' name, kind and rate type, ordered by ms, are bound to gr_phong. Each room name is then
    ''' passed to set_name_phong.
    ''' </summary>
    Private Sub Load_kind_phong()

        sqlStr = "Select * from kindphong where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt_kind As New DataTable
        Dim dt_name_phong As New DataTable
        Dim i As Integer
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt_kind)
            gr_kindphong.DataSource = dt_kind

            sqlStr = "Select namep,kindp,kindtt from phong where ms_company=@ms_company"
            sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi order by ms"
            ' A new adapter is needed because the first one holds the room-kind query and its
            ' parameters.
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt_name_phong)
            gr_phong.DataSource = dt_name_phong

            If dt_name_phong.Rows.Count > 0 Then

                For i = 0 To dt_name_phong.Rows.Count - 1
                    ' Positions passed to set_name_phong start at 1, so the first room returned is
                    ' passed as 1.
                    set_name_phong(i + 1, dt_name_phong.Rows(i)("namep").ToString)
                Next

            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

End Class
