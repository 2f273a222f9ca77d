' Shows a payment voucher, records it as an outgoing row in the thuchi table, and can print a
' picture of it. On load, the connection string comes from Form1, the header labels are filled
' from info_company, the date labels are set, and the last running balance is read into ton.
' Saving goes through add_phieu, which subtracts the amount from ton and inserts a row holding the
' new balance. The print and save-and-close buttons both call it first and then return to
' QL_ban_hang. Printed and PDF output are both screenshots taken by CaptureScreen.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf


Public Class pr_phieu_chi
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim adress1 As String
    Dim adress2 As String
    Dim sothuc1 As Double
    Dim sothuc2 As Double
    Dim sothuc3 As Double
    Dim tong4 As Double
    ''' <summary>
    ''' Running cash balance. load_ton sets it from the newest thuchi row, and each add_phieu call
    ''' lowers it by the voucher amount.
    ''' </summary>
    Protected ton As Double = 0


    Private WithEvents printDocument1 As New PrintDocument()
    Private WithEvents PrintDialog1 As New System.Windows.Forms.PrintDialog()
    ''' <summary>
    ''' CaptureScreen fills this, and the print handler and creat_pdf read it. It stays Nothing
    ''' until the first capture.
    ''' </summary>
    Private memoryImage As Bitmap
    ''' <summary>
    ''' Copies the screen pixels in the rectangle at the form's location and size. It captures
    ''' whatever is visible there, so the form must be shown and uncovered for the image to be the
    ''' voucher.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)

        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
    End Sub
    Private Sub printDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument1.PrintPage
        ' Draws the captured bitmap at the page origin as a single page. CaptureScreen has to run
        ' before Print, or there is no image to draw.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
        QL_ban_hang.Show()

    End Sub

    Private Sub pr_phieu_chi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        load_info()
        lbl_ngay.Text = Now.Day
        lbl_thang.Text = Now.Month
        lbl_nam.Text = Now.Year
        load_ton()
    End Sub
    Private Sub bt_in_don_Click(sender As Object, e As EventArgs) Handles bt_in_don.Click
        ' add_phieu runs first. A voucher that was not saved is not printed, and the form stays
        ' open. The sales screen only reloads receipts and payments when tx_xem_tc is not "0".
        If add_phieu() = False Then Exit Sub
        If Form1.tx_xem_tc.Text <> "0" Then
            QL_ban_hang.ti_load_thuchi.Start()
        End If
        ' The buttons are hidden before the capture so they do not appear on the printed voucher.
        bt_dong.Visible = False
        bt_save_close.Visible = False
        bt_in_don.Visible = False
        Dim pagesetup As New PageSettings
        pagesetup.Margins.Top = 5
        pagesetup.Margins.Left = 5
        printDocument1.DefaultPageSettings = pagesetup
        CaptureScreen()
        printDocument1.Print()
        bt_dong.Visible = True
        bt_in_don.Visible = True
        Me.Close()
        QL_ban_hang.Show()
    End Sub
    ''' <summary>
    ''' Builds a month_year folder under the application directory with a Phiếu chi subfolder,
    ''' creating each level if it is missing. It then saves a fresh screen capture as a one-page PDF
    ''' named from tx_name and the current time.
    ''' </summary>
    Private Sub creat_pdf()
        adress1 = My.Application.Info.DirectoryPath & "\" & lbl_thang.Text & "_" & lbl_nam.Text
        Dim di1 As New System.IO.DirectoryInfo(adress1)
        If di1.Exists = False Then
            di1.Create()
        End If
        adress1 = adress1 & "\Phiếu chi"
        Dim di2 As New System.IO.DirectoryInfo(adress1)
        If di2.Exists = False Then
            di2.Create()
        End If
        Dim filename As String = tx_name.Text & "_" & Date.Now.ToString("ddMMyyyyhhmmss") & ".pdf"
        Dim doc As New PdfDocument
        Dim page1 As PdfPage = doc.AddPage
        Dim xg1 As XGraphics = XGraphics.FromPdfPage(page1)
        CaptureScreen()
        Dim png As New System.IO.MemoryStream
        ' The bitmap is encoded as PNG into memory so that PdfSharp can load it through
        ' XImage.FromStream.
        memoryImage.Save(png, Imaging.ImageFormat.Png)
        xg1.DrawImage(XImage.FromStream(png), 0, 0)
        doc.Save(adress1 & "\" & filename)

    End Sub

    Private Sub load_info()
        ' Reads the company header for the id in Form1.tx_ms_chuoi. The Catch is empty, so if no
        ' row is found or any error occurs, the labels keep their design-time text.
        sqlStr = "Select top 1 * from info_company where ms=@ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Label1.Text = dt.Rows(0)("name1").ToString()
                Label2.Text = dt.Rows(0)("name2").ToString()
                Label3.Text = "MST: " & dt.Rows(0)("mst").ToString() & " * STK: " & dt.Rows(0)("stk").ToString()
                Label4.Text = dt.Rows(0)("bank").ToString()
                Label5.Text = "Địa chỉ: " & dt.Rows(0)("diachi").ToString()
                Label6.Text = dt.Rows(0)("hotline").ToString()
                PictureBox1.Load(dt.Rows(0)("logo").ToString())
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub
    Private Sub load_ton()
        ' Takes the ton of the thuchi row with the highest ms for this company and chain, treating
        ' that row as the newest.
        sqlStr = "Select top 1 ton from thuchi where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi" & " order by ms desc"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' If no row is found, ton keeps its earlier value.
            If dt.Rows.Count > 0 Then
                ' Format with an empty pattern returns the text, which is then converted to Double
                ' for ton.
                ton = Format(dt.Rows(0)("ton").ToString(), "")
            End If
        Catch ex As Exception
            ' Without the last balance a saved voucher would store a wrong one, so saving is off.
            MessageBox.Show(ex.Message)
            bt_in_don.Enabled = False
            bt_save_close.Enabled = False
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the insert affects a row. On any error, the message is shown and
    ''' result keeps its default of False.
    ''' </summary>
    Overridable Function add_phieu() As Boolean
        Dim result As Boolean
        ' A voucher always has quantity 1, so the total equals the entered amount.
        Dim chi_sl As Double = 1

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn

        Try
            ' Empty or non-numeric text throws here and is shown below, so nothing is saved and
            ' the result is False.
            Dim chi_gia As Double = Format(tx_tien.Text, "")
            Dim chi_thanhtien As Double = chi_gia
            ' For example, with ton at 500000 and tx_tien at 200000, ton becomes 300000, and that
            ' value is stored as the new row's balance.
            ton = ton - chi_thanhtien
            sqlCnn.Open()
            sqlStr = "Insert into thuchi (ms_khach,name_khach,diachi_khach,sdt_khach,"
            sqlStr = sqlStr & "diengiai,thu_sl,thu_gia,thu_thanhtien,chi_sl,chi_gia,chi_thanhtien,"
            sqlStr = sqlStr & "ton,thoigian,nhanvien,ms_nv,kind,ms_company,ms_chuoi)"
            ' ms_khach and the receipt columns thu_sl, thu_gia and thu_thanhtien are written as
            ' literal zeros, and kind as 1, for every row this form inserts.
            sqlStr = sqlStr & "Values (N'" & 0 & "',@name_khach,"
            sqlStr = sqlStr & "@diachi_khach,"
            sqlStr = sqlStr & "@sdt_khach,"
            sqlStr = sqlStr & "@diengiai,"
            sqlStr = sqlStr & "N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',"
            sqlStr = sqlStr & "@chi_sl,"
            sqlStr = sqlStr & "@chi_gia,@chi_thanhtien,"
            sqlStr = sqlStr & "@ton,getdate(),"
            sqlStr = sqlStr & "@nhanvien,"
            sqlStr = sqlStr & "@ms_nv,"
            sqlStr = sqlStr & "N'" & 1 & "',@ms_company,@ms_chuoi)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@diachi_khach", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_dt.Text)
            sqlCmd.Parameters.AddWithValue("@diengiai", tx_diengiai.Text)
            sqlCmd.Parameters.AddWithValue("@chi_sl", CStr(chi_sl))
            sqlCmd.Parameters.AddWithValue("@chi_gia", CStr(chi_gia))
            sqlCmd.Parameters.AddWithValue("@chi_thanhtien", CStr(chi_thanhtien))
            sqlCmd.Parameters.AddWithValue("@ton", CStr(ton))
            sqlCmd.Parameters.AddWithValue("@nhanvien", Form1.tx_name_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            Dim i As Integer = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                result = True
            Else
                result = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()

        End Try
        Return result
    End Function
    Private Sub tx_tien_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tx_tien.KeyPress
        ' Key code 8 is Backspace, which is always let through. Otherwise only digits and the
        ' comma (character 44) reach the box. This handler does not see pasted text.
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ChrW(44) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub bt_save_close_Click(sender As Object, e As EventArgs) Handles bt_save_close.Click
        ' Unlike printing, this path closes the form and shows QL_ban_hang even when add_phieu
        ' fails. The balance list is reloaded only after a successful save.
        If add_phieu() = True And Form1.tx_xem_tc.Text <> "0" Then
            QL_ban_hang.ti_load_thuchi.Start()
        End If
        Me.Close()
        QL_ban_hang.Show()
    End Sub
End Class
