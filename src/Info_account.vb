''' <summary>The logged-in account as Form1 holds it after login.</summary>
Public Class Info_account

    Private Sub Info_account_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_taikhoan.Text = Form1.tx_taikhoan_login.Text
        lbl_name.Text = Form1.tx_name_login.Text
        ' Permission codes "2", "3" and "4" each get their own title; any other value, an empty
        ' box included, shows "Nhân viên".
        Select Case Form1.tx_admin_login.Text
            Case "2" : lbl_quyen.Text = "Quản trị"
            Case "3" : lbl_quyen.Text = "Admin"
            Case "4" : lbl_quyen.Text = "Quản lý"
            Case Else : lbl_quyen.Text = "Nhân viên"
        End Select
        lbl_karaoke.Text = Form1.lbl_name1.Text
        lbl_datelimit.Text = Form1.tx_datelimit.Text
        ' The limit box holds only the number, so the unit " ngày" is appended here: "30" shows as
        ' "30 ngày".
        lbl_numberlimit.Text = Form1.tx_numberlimit.Text & " ngày"
    End Sub

    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
End Class
