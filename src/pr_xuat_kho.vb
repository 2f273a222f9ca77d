''' <summary>
''' The goods-issue slip (Phiếu xuất kho), the twin of pr_nhap_kho with issue wording. Creat_bill
''' fills the buyer and grv_bill (ST, Ms_hang, name, unit, price, quantity, amount) and starts
''' ti_print, which prints the slip once; closing it shows Creat_bill and the main window again.
''' </summary>
Public Class pr_xuat_kho
    ''' <summary>
    ''' Declared WithEvents so that print_now.Print raises PrintPage, which the handler below draws.
    ''' </summary>
    Private WithEvents print_now As New Printing.PrintDocument

    Private Sub pr_xuat_kho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_company.Text = Form1.lbl_name1.Text & " " & Form1.lbl_name2.Text
        lbl_diachi.Text = Form1.lbl_diachi.Text & " - " & Form1.lbl_hotline.Text
        ' The date is taken from Now when the form loads, and that text is printed at the foot of
        ' the slip.
        lbl_ngay.Text = "Ngày " & Now.Day & " tháng " & Now.Month & " năm " & Now.Year
    End Sub

    Private Sub ti_print_Tick(sender As Object, e As EventArgs) Handles ti_print.Tick
        ' The timer is stopped before printing, so the slip is printed once rather than on every
        ' tick.
        ti_print.Stop()
        print_now.Print()
    End Sub

    ''' <summary>
    ''' The whole slip is drawn on a single page, since HasMorePages is left at its default.
    ''' </summary>
    Private Sub print_now_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles print_now.PrintPage
        Dim f10 As New Font("Arial", 12)
        Dim f10b As New Font("Arial", 12, FontStyle.Bold)
        Dim f15b As New Font("Arial", 15, FontStyle.Bold)
        ' y is the running vertical position; each line advances it by the height chosen for that
        ' line.
        Dim y As Integer = 5
        e.Graphics.DrawString(lbl_company.Text, f10b, Brushes.Black, 15, y)
        y += 25
        e.Graphics.DrawString(lbl_diachi.Text, f10, Brushes.Black, 15, y)
        y += 40
        e.Graphics.DrawString(Label7.Text, f15b, Brushes.Black, 160, y)
        y += 35
        e.Graphics.DrawString("Người mua: " & tx_name.Text & "   Địa chỉ: " & tx_diachi.Text, f10, Brushes.Black, 15, y)
        y += 25
        e.Graphics.DrawString("Điện thoại: " & tx_dt.Text, f10, Brushes.Black, 15, y)
        y += 30
        ' X positions of the six printed columns, shared by the header titles and every row.
        Dim columns() As Integer = {15, 50, 250, 310, 390, 450}
        Dim titles() As String = {"STT", "Tên hàng hóa", "ĐVT", "Giá", "SL", "T.Tiền"}
        For k As Integer = 0 To 5
            e.Graphics.DrawString(titles(k), f10b, Brushes.Black, columns(k), y)
        Next
        y += 20
        e.Graphics.DrawLine(Pens.Black, 15, y, 535, y)
        y += 5
        Dim tong As Double = 0
        For Each row As DataGridViewRow In grv_bill.Rows
            If Not row.IsNewRow Then
                ' Grid cells 0, 2, 3, 4, 5 and 6 fill the printed columns in order: ST, name,
                ' unit, price, quantity and amount. Cell 1 (Ms_hang) is not printed.
                Dim cells() As Integer = {0, 2, 3, 4, 5, 6}
                For k As Integer = 0 To 5
                    e.Graphics.DrawString(Convert.ToString(row.Cells(cells(k)).Value), f10, Brushes.Black, columns(k), y)
                Next
                ' Empty amounts are skipped. For example, amounts of 150000 and 50000 give a total
                ' of 200000, printed through "#,0" with the culture's group separator.
                If Convert.ToString(row.Cells(6).Value) <> "" Then tong += CDbl(Format(row.Cells(6).Value, ""))
                y += 20
            End If
        Next
        e.Graphics.DrawLine(Pens.Black, 15, y + 3, 535, y + 3)
        y += 8
        e.Graphics.DrawString("Tổng cộng", f10b, Brushes.Black, 15, y)
        e.Graphics.DrawString(Format(tong, "#,0"), f10b, Brushes.Black, 410, y)
        y += 45
        e.Graphics.DrawString(lbl_ngay.Text, f10, Brushes.Black, 270, y)
    End Sub

    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub pr_xuat_kho_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the slip brings back both Creat_bill and the main window.
        Creat_bill.Show()
        QL_ban_hang.Show()
    End Sub
End Class
