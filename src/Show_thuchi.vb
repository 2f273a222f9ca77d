''' <summary>
''' One row of the ledger (thuchi), read-only, laid out as the voucher that made it: kind 0 a
''' receipt, kind 1 a payment. The row is the one whose ms the main window put into
''' lbl_ms_thuchi.
''' </summary>
Public Class Show_thuchi

    Private Sub Show_thuchi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sqlCnn As New SqlClient.SqlConnection(Form1.tx_sql.Text)
        Dim sqlAdap As New SqlClient.SqlDataAdapter("Select * from thuchi where ms=@ms", sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", QL_ban_hang.lbl_ms_thuchi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim row As DataRow = dt.Rows(0)
                Dim thoigian As Date = row("thoigian")
                If row("kind").ToString = "0" Then
                    Label7.Text = "PHIẾU THU"
                    Label11.Text = "Lý do thu:"
                    Label19.Text = "Người thu tiền"
                    Label20.Text = "Người nộp tiền"
                    tx_tien.Text = Format(row("thu_thanhtien"), "#,0")
                Else
                    tx_tien.Text = Format(row("chi_thanhtien"), "#,0")
                End If
                tx_name.Text = row("name_khach").ToString
                tx_diachi.Text = row("diachi_khach").ToString
                tx_dt.Text = row("sdt_khach").ToString
                tx_diengiai.Text = row("diengiai").ToString
                Label13.Text = Format(thoigian, "HH:mm") & " Ngày"
                lbl_ngay.Text = thoigian.Day
                lbl_thang.Text = thoigian.Month
                lbl_nam.Text = thoigian.Year
                Label22.Text = row("nhanvien").ToString
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
