''' <summary>
''' The receipt voucher (Phiếu thu), the twin of the payment voucher pr_phieu_chi: the same layout
''' and buttons with receipt wording. It saves a thuchi row of kind 0 with the amount in the thu_*
''' columns and the balance raised by it.
''' </summary>
Public Class pr_phieu_thu

    ''' <summary>
    ''' Saves the receipt as one thuchi row. It returns True only when the insert changed a row;
    ''' otherwise the error is shown and it returns False.
    ''' </summary>
    Public Overrides Function add_phieu() As Boolean
        Dim sqlCnn As New SqlClient.SqlConnection(Form1.tx_sql.Text)
        Dim sqlCmd As New SqlClient.SqlCommand("", sqlCnn)
        Try
            ' The amount text is converted to a number; text that is not a number throws and is
            ' reported by the Catch.
            Dim thu_gia As Double = Format(tx_tien.Text, "")
            ' ton is the running balance, and the new row stores it after this receipt is added.
            ' For example, a ton of 500,000 and an amount of 200,000 store 700,000.
            ton = ton + thu_gia
            sqlCmd.CommandText = "Insert into thuchi (ms_khach,name_khach,diachi_khach,sdt_khach," &
                "diengiai,thu_sl,thu_gia,thu_thanhtien,chi_sl,chi_gia,chi_thanhtien," &
                "ton,thoigian,nhanvien,ms_nv,kind,ms_company,ms_chuoi) " &
                "Values (@ms_khach,@name_khach,@diachi_khach,@sdt_khach,@diengiai,@thu_sl,@thu_gia,@thu_thanhtien," &
                "@chi_sl,@chi_gia,@chi_thanhtien,@ton,getdate(),@nhanvien,@ms_nv,@kind,@ms_company,@ms_chuoi)"
            sqlCmd.Parameters.AddWithValue("@ms_khach", "0")
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@diachi_khach", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_dt.Text)
            sqlCmd.Parameters.AddWithValue("@diengiai", tx_diengiai.Text)
            ' A receipt fills the thu_* columns with a quantity of 1 and a price and total both
            ' equal to the amount; every chi_* column is 0.
            sqlCmd.Parameters.AddWithValue("@thu_sl", "1")
            sqlCmd.Parameters.AddWithValue("@thu_gia", CStr(thu_gia))
            sqlCmd.Parameters.AddWithValue("@thu_thanhtien", CStr(thu_gia))
            sqlCmd.Parameters.AddWithValue("@chi_sl", "0")
            sqlCmd.Parameters.AddWithValue("@chi_gia", "0")
            sqlCmd.Parameters.AddWithValue("@chi_thanhtien", "0")
            sqlCmd.Parameters.AddWithValue("@ton", CStr(ton))
            sqlCmd.Parameters.AddWithValue("@nhanvien", Form1.tx_name_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            ' Kind "0" marks a receipt; Show_thuchi uses it to choose the receipt wording and to
            ' read thu_thanhtien.
            sqlCmd.Parameters.AddWithValue("@kind", "0")
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCnn.Open()
            Return sqlCmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
End Class
