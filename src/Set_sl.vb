''' <summary>
''' A numeric keypad dialog that builds a quantity as text in tx_sl and passes it to the QL_ban_hang
''' form. Each digit button and the point button go through tinhtoan, which appends the key,
''' replaces a lone "0" and refuses a second decimal point. The confirm buttons copy the text into
''' QL_ban_hang.tx_sl_them, click one of that form's buttons so its handler reads the value, then
''' close this dialog.
''' </summary>
Public Class Set_sl
    Private sl As Double = 0

    Private Sub bt_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_0.Click
        Call tinhtoan("0")

    End Sub
    Private Sub bt_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_1.Click
        Call tinhtoan("1")
    End Sub
    Private Sub bt_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_2.Click
        Call tinhtoan("2")

    End Sub
    Private Sub bt_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_3.Click
        Call tinhtoan("3")

    End Sub

    Private Sub bt_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_4.Click
        Call tinhtoan("4")

    End Sub
    Private Sub bt_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_5.Click
        Call tinhtoan("5")

    End Sub
    Private Sub bt_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_6.Click
        Call tinhtoan("6")

    End Sub
    Private Sub bt_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_7.Click
        Call tinhtoan("7")

    End Sub
    Private Sub bt_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_8.Click
        Call tinhtoan("8")

    End Sub
    Private Sub bt_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_9.Click
        Call tinhtoan("9")

    End Sub
    ''' <summary>
    ''' Appends one key to tx_sl.Text: "0" plus "5" gives "5", while "12" plus "5" gives "125".
    ''' </summary>
    Private Sub tinhtoan(ByVal sonhap As String)
        Try
            If sonhap = "." Then
                ' A point is added only when none is present, so "0" becomes "0." instead of being
                ' replaced.
                If tx_sl.Text.Contains(".") = False Then tx_sl.Text += sonhap
            Else
                If tx_sl.Text = "0" Then
                    tx_sl.Text = sonhap
                Else
                    tx_sl.Text += sonhap
                End If
            End If
        Catch ex As Exception
            ' Any failure while editing resets the display to "0".
            tx_sl.Text = "0"
        End Try
    End Sub

    Private Sub bt_cham_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cham.Click
        Call tinhtoan(".")
    End Sub

    Private Sub bt_xoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_xoa.Click
        ' Resets to "0", the value the next digit replaces.
        tx_sl.Text = "0"
    End Sub

    Private Sub bt_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ok.Click
        ' Copy the text before PerformClick, because the other form's Click handler runs during
        ' that call.
        QL_ban_hang.tx_sl_them.Text = tx_sl.Text
        QL_ban_hang.bt_dat_sl.PerformClick()
        Me.Close()
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        ' Same hand-off as bt_ok, but it triggers bt_them_sl instead of bt_dat_sl.
        QL_ban_hang.tx_sl_them.Text = tx_sl.Text
        QL_ban_hang.bt_them_sl.PerformClick()
        Me.Close()
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub


End Class
