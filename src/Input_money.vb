''' <summary>
''' A cash-payment dialog that copies the bill total from QL_ban_hang, builds up the amount the
''' customer hands over (by denomination buttons or typed digits) and shows the change due. The
''' fields tongtien, khachdua and thoilai hold the total, the amount given and the change, and both
''' nhaptien and tinhtoan update them. On OK, the figures are recomputed from the text boxes,
''' written back to QL_ban_hang, and its print button is clicked.
''' </summary>
Public Class Input_money
    Dim tongtien As Double = 0
    Dim khachdua As Double = 0
    Dim thoilai As Double = 0

    Private Sub Input_money_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tx_tong_tien.Text = QL_ban_hang.tx_tong_tien.Text
        If tx_tong_tien.Text.Length > 0 Then
            ' Format returns the text, which is converted to Double when it is assigned to the
            ' field.
            tongtien = Format(tx_tong_tien.Text, "")
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds every value from the text boxes, so a typed amount overrides button totals. An
    ''' empty amount counts as exact payment, with zero change. Any conversion error is swallowed
    ''' and the earlier values stay.
    ''' </summary>
    Private Sub tinhtoan()
        Try
            tongtien = Format(tx_tong_tien.Text, "")
            If tx_khach_dua.Text.Length > 0 Then
                khachdua = Format(tx_khach_dua.Text, "")
                thoilai = khachdua - tongtien
            Else
                khachdua = tongtien
                thoilai = 0
            End If

            ' Only values of 1000 or more in magnitude get separators (1500 shows "1,500").
            ' Smaller values, including 0, are shown raw because "#,#" formats zero as an empty
            ' string.
            If thoilai > 999 Or thoilai < -999 Then
                tx_thoi_lai.Text = Format(thoilai, "#,#")
            Else
                tx_thoi_lai.Text = thoilai
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub nhaptien(ByVal totien As Double)
        Try
            khachdua += totien

            ' The length test on the raw digits picks the same split: 1000 is "1000" (four
            ' characters) and shows "1,000", while 500 shows as "500".
            If khachdua.ToString.Length > 3 Then
                tx_khach_dua.Text = Format(khachdua, "#,#")
            Else
                tx_khach_dua.Text = khachdua
            End If
            thoilai = khachdua - tongtien

            If thoilai.ToString.Length > 3 Then
                tx_thoi_lai.Text = Format(thoilai, "#,#")
            Else

                tx_thoi_lai.Text = thoilai
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt_1tr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_1tr.Click
        nhaptien(1000000)
    End Sub

    Private Sub bt_5tram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_5tram.Click
        nhaptien(500000)
    End Sub

    Private Sub bt_2tram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_2tram.Click
        nhaptien(200000)
    End Sub

    Private Sub bt_1tram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_1tram.Click
        nhaptien(100000)
    End Sub

    Private Sub bt_5chuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_5chuc.Click
        nhaptien(50000)
    End Sub

    Private Sub bt_2chuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_2chuc.Click
        nhaptien(20000)
    End Sub

    Private Sub bt_10ngh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_10ngh.Click
        nhaptien(10000)
    End Sub

    Private Sub bt_5ngh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_5ngh.Click
        nhaptien(5000)
    End Sub

    Private Sub bt_1ngh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_1ngh.Click
        nhaptien(1000)
    End Sub

    Private Sub bt_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_delete.Click
        khachdua = 0
        ' Adding zero just refreshes both boxes, so the change shows the negative of the total.
        nhaptien(0)
    End Sub

    Private Sub bt_du_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_du.Click
        khachdua = tongtien
        tx_khach_dua.Text = tx_tong_tien.Text
        tx_thoi_lai.Text = "0"
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub tx_khach_dua_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_khach_dua.KeyPress
        Try
            ' Character code 8 (backspace) is let through, and every other non-digit key is
            ' dropped.
            If Asc(e.KeyChar) = 8 Then
                Return
            End If
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub bt_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ok.Click
        Try
            Dim khachdua_1k As Double = 0
            ' Recomputing first lets a typed amount take precedence over the button-built
            ' khachdua.
            tinhtoan()
            ' The amount is passed on in thousands, so 150000 given becomes 150.
            khachdua_1k = khachdua / 1000
            QL_ban_hang.tx_kh_dua.Text = khachdua_1k
            QL_ban_hang.tx_thoi_lai.Text = tx_thoi_lai.Text
            ' Both values are written before the click, so the print handler reads the updated
            ' boxes.
            QL_ban_hang.bt_xuat_phieu_in.PerformClick()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
