' Implements part of the sales form: the income/expense grid, several menu commands, function-key
' shortcuts and the table buttons. tong_thuchi sums two money columns of gr_thuchi into the grid's
' last row, and a timer tick runs Load_thuchi once on demand. Menu handlers open or refocus the
' search and detail forms, compare the version text boxes on Form1, report the account expiry from
' Form1's fields, and open web pages. ProcessCmdKey turns F1–F7 into clicks on menu items. Each
' table button stores its table number in both the vitri field and lbl_vi_tri_ban before calling
' load_ban_chon, which reads the selection from that shared state.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing.Imaging

Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all instances, so no new Font object is created each time tong_thuchi restyles the
    ''' totals row.
    ''' </summary>
    Private Shared ReadOnly font_tong_thuchi As New Font("Arial", 13, FontStyle.Bold)

    ''' <summary>
    ''' Rebuilds the totals row, which is always the grid's last row, from every row above it; the
    ''' grid needs at least two rows, or reading the row at Count - 2 fails on index -1.
    ''' </summary>
    Private Sub tong_thuchi()
        sothuc1 = 0
        sothuc2 = 0
        sothuc3 = 0
        Dim i As Integer
        ' The bound stops at Count - 2, so the last row (the totals row itself) is never added
        ' into its own sums.
        For i = 0 To gr_thuchi.Rows.Count - 2
            ' Rows with no text in column 0 are skipped; in any counted row, columns 5 and 8 must
            ' not hold Nothing, since Value.ToString is called on them before the empty-text
            ' check.
            If gr_thuchi.Rows(i).Cells(0).FormattedValue <> "" Then
                If gr_thuchi.Rows(i).Cells(5).Value.ToString <> "" Then
                    ' The cell text is converted on assignment to tong1 and then added; for
                    ' example, column 5 values "1000" and "2500" give sothuc1 = 3500.
                    tong1 = Format(gr_thuchi.Rows(i).Cells(5).Value.ToString, "")
                    sothuc1 = sothuc1 + tong1
                End If
                If gr_thuchi.Rows(i).Cells(8).Value.ToString <> "" Then
                    tong1 = Format(gr_thuchi.Rows(i).Cells(8).Value.ToString, "")
                    sothuc2 = sothuc2 + tong1
                End If
            End If
        Next
        ' "#,#" adds group separators from the current culture, so 3500 becomes "3,500" under
        ' en-US; a total of zero formats as an empty string, so the cell shows blank.
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(5).Value = Format(sothuc1, "#,#")
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(8).Value = Format(sothuc2, "#,#")
        ' Column 9 is not summed: the totals row copies the value from the last row above it.
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(9).Value = gr_thuchi.Rows(gr_thuchi.Rows.Count - 2).Cells(9).Value
        ' One shared bold font is set on each totals cell on every call, so the totals row stands
        ' out from the data rows.
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(5).Style.Font = font_tong_thuchi
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(8).Style.Font = font_tong_thuchi
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(9).Style.Font = font_tong_thuchi
        ' Each totals column gets its own colour (green for 5, blue for 8, red for 9), and the
        ' colours are reapplied on every call together with the font.
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(5).Style.ForeColor = Color.Green
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(8).Style.ForeColor = Color.Blue
        gr_thuchi.Rows(gr_thuchi.Rows.Count - 1).Cells(9).Style.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' The timer is stopped before loading, so each Start of ti_load_thuchi produces exactly one
    ''' Load_thuchi call.
    ''' </summary>
    Private Sub ti_load_thuchi_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_thuchi.Tick
        ti_load_thuchi.Stop()
        Call Load_thuchi()
    End Sub
    ''' <summary>
    ''' Switches to TabPage3 first, then either opens the search form or, if it is already visible,
    ''' restores it from minimized and gives it focus instead of opening a second copy.
    ''' </summary>
    Private Sub mm_search_thuchi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_search_thuchi.Click
        TabControl1.SelectedTab = TabPage3
        If Search_thuchi.Visible = False Then
            Search_thuchi.Show()
        Else
            Search_thuchi.WindowState = FormWindowState.Normal
            Search_thuchi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Clicking a row whose column 0 holds a code puts that code into lbl_ms_thuchi and then opens
    ''' Show_thuchi; any exception, such as no current row or a cell whose Value is Nothing, is
    ''' swallowed and the click does nothing.
    ''' </summary>
    Private Sub gr_thuchi_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_thuchi.MouseClick
        Dim vitri As Integer
        Try
            vitri = gr_thuchi.CurrentRow.Index
            If gr_thuchi.Rows(vitri).Cells(0).Value.ToString <> "" Then
                lbl_ms_thuchi.Text = gr_thuchi.Rows(vitri).Cells(0).Value.ToString
                If Show_thuchi.Visible = False Then
                    Show_thuchi.Show()
                Else
                    ' An already visible Show_thuchi is closed and shown again rather than just
                    ' focused, so it goes through its close and show cycle again each time a row
                    ' is clicked.
                    Show_thuchi.Close()
                    Show_thuchi.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The check is a plain text comparison of two Form1 text boxes: any difference counts as a
    ''' newer version, with no ordering of version numbers.
    ''' </summary>
    Private Sub mm_infoversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_infoversion.Click
        If Form1.tx_version.Text <> Form1.tx_version_new.Text Then
            If MsgBox("Hãy nâng cấp phiên bản mới tối ưu hơn. Mọi thông tin và dữ liệu của bạn vẫn luôn được giữ nguyên thông thay đổi!", MsgBoxStyle.OkCancel, "Đã có phiên bản mới Version - " + Form1.tx_version_new.Text + "  !") = MsgBoxResult.Ok Then
                update_version.Show()
                ' This form is closed only on OK and only after update_version has been shown;
                ' Cancel leaves everything as it was.
                Me.Close()
            End If
        Else
            MsgBox("Bạn đang dùng phiên bản mới nhất !", MsgBoxStyle.Information, "Phiên bản đang sử dụng Version - " + Form1.tx_version_new.Text + "  !")
        End If
    End Sub
    ''' <summary>
    ''' Process.Start with a web address hands it to the default browser through the shell.
    ''' </summary>
    Private Sub mm_manufacture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_manufacture.Click
        Process.Start("http://www.teldeza.example")
    End Sub
    ''' <summary>
    ''' Shows one of two messages based on the remaining-day count in Form1.tx_numberlimit compared
    ''' with a threshold.
    ''' </summary>
    Private Sub mm_limit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_limit.Click
        Dim t As Double
        Dim datelimit As Integer
        ' The text is converted to Double on assignment; text that is not numeric throws here, and
        ' nothing in this handler catches it.
        t = Format(Form1.tx_numberlimit.Text, "")
        datelimit = 15
        ' The threshold is 15 days, or 4 when tx_buy holds exactly "0"; for example, with tx_buy
        ' "0", t = 10 gives the plain expiry message and t = 3 gives the warning with 3 days left.
        If Form1.tx_buy.Text = "0" Then datelimit = 4
        If t > datelimit Then
            MsgBox("Tài khoản của bạn hết hạng vào " + Form1.tx_datelimit.Text + " !", MsgBoxStyle.Information, "Hạn sử dụng !")
        Else
            MsgBox("Tài khoản của bạn hết hạng vào " + Form1.tx_datelimit.Text + ", còn " + CStr(t) + " ngày sử dụng. Vui lòng liên hệ nhà sản xuất để gian hạn !", MsgBoxStyle.Information, "Tài khoản của bạn sắp hết hạn !")
        End If
    End Sub
    ''' <summary>
    ''' KeyData includes modifier bits, so Shift+F1 or Ctrl+F2 match none of these. A matched key
    ''' returns True after the menu item runs; any other key goes on to normal processing.
    ''' </summary>
    Protected NotOverridable Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal KeyData As System.Windows.Forms.Keys) As Boolean
        ' In a single-line If, the colon-separated Return True belongs to the If as well, so True
        ' is returned only when the key matched.
        If KeyData = Keys.F1 Then mm_search_sp_dv_da_ban.PerformClick() : Return True
        If KeyData = Keys.F2 Then mm_tim_bill.PerformClick() : Return True
        If KeyData = Keys.F3 Then mm_search_thuchi.PerformClick() : Return True
        If KeyData = Keys.F4 Then mm_creat_kh.PerformClick() : Return True
        If KeyData = Keys.F5 Then mm_them_nhom.PerformClick() : Return True
        If KeyData = Keys.F6 Then mm_tao_hang_moi.PerformClick() : Return True
        If KeyData = Keys.F7 Then mm_nhapkho_nl.PerformClick() : Return True
        Return MyBase.ProcessCmdKey(msg, KeyData)
    End Function
    ''' <summary>
    ''' Opens the usage-guide web page in the default browser, the same way as mm_manufacture_Click.
    ''' </summary>
    Private Sub mm_hdsd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_hdsd.Click
        Process.Start("http://www.teldeza.example/huong-dan-su-dung-phan-mem-quan-ly-khach-san-va-chuoi-khach-san-hotel-va-chuoi-hotel-teldeza-hotel-keyw-keyn-12")
    End Sub
    ''' <summary>
    ''' Keeps vitri in step with the label when its text is set elsewhere; Val reads only leading
    ''' digits, so "12a" gives 12 and non-numeric text gives 0.
    ''' </summary>
    Private Sub lbl_vi_tri_ban_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_vi_tri_ban.TextChanged
        vitri = Val(lbl_vi_tri_ban.Text)
    End Sub

    ''' <summary>
    ''' Each table button follows the same order: set vitri, set the label, then call load_ban_chon,
    ''' so the selection is complete in both places before loading.
    ''' </summary>
    Private Sub bt_ban_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_01.Click
        ' vitri is set directly as well, because if the label already reads "1", assigning the
        ' same text raises no TextChanged and vitri would keep any other value it held.
        vitri = 1
        ' When the text does change, TextChanged sets vitri again to the same number through Val,
        ' so the two assignments agree.
        lbl_vi_tri_ban.Text = "1"
        ' load_ban_chon takes no argument; the chosen table reaches it only through vitri and
        ' lbl_vi_tri_ban.
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_02.Click
        vitri = 2
        lbl_vi_tri_ban.Text = "2"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_03.Click
        vitri = 3
        lbl_vi_tri_ban.Text = "3"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_04.Click
        vitri = 4
        lbl_vi_tri_ban.Text = "4"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_05.Click
        vitri = 5
        lbl_vi_tri_ban.Text = "5"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_06.Click
        vitri = 6
        lbl_vi_tri_ban.Text = "6"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_07.Click
        vitri = 7
        lbl_vi_tri_ban.Text = "7"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_08.Click
        vitri = 8
        lbl_vi_tri_ban.Text = "8"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_09.Click
        vitri = 9
        lbl_vi_tri_ban.Text = "9"
        Call load_ban_chon()
    End Sub
    ''' <summary>
    ''' Two-digit tables use the label text without a leading zero, so Val returns the same number
    ''' that was assigned to vitri.
    ''' </summary>
    Private Sub bt_ban_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_10.Click
        vitri = 10
        lbl_vi_tri_ban.Text = "10"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_11.Click
        vitri = 11
        lbl_vi_tri_ban.Text = "11"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_12.Click
        vitri = 12
        lbl_vi_tri_ban.Text = "12"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_13.Click
        vitri = 13
        lbl_vi_tri_ban.Text = "13"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_14.Click
        vitri = 14
        lbl_vi_tri_ban.Text = "14"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_15.Click
        vitri = 15
        lbl_vi_tri_ban.Text = "15"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_16.Click
        vitri = 16
        lbl_vi_tri_ban.Text = "16"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_17.Click
        vitri = 17
        lbl_vi_tri_ban.Text = "17"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_18.Click
        vitri = 18
        lbl_vi_tri_ban.Text = "18"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_19.Click
        vitri = 19
        lbl_vi_tri_ban.Text = "19"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_20.Click
        vitri = 20
        lbl_vi_tri_ban.Text = "20"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_21.Click
        vitri = 21
        lbl_vi_tri_ban.Text = "21"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_22.Click
        vitri = 22
        lbl_vi_tri_ban.Text = "22"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_23.Click
        vitri = 23
        lbl_vi_tri_ban.Text = "23"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_24.Click
        vitri = 24
        lbl_vi_tri_ban.Text = "24"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_25.Click
        vitri = 25
        lbl_vi_tri_ban.Text = "25"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_26.Click
        vitri = 26
        lbl_vi_tri_ban.Text = "26"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_27.Click
        vitri = 27
        lbl_vi_tri_ban.Text = "27"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_28.Click
        vitri = 28
        lbl_vi_tri_ban.Text = "28"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_29.Click
        vitri = 29
        lbl_vi_tri_ban.Text = "29"
        Call load_ban_chon()
    End Sub
    ''' <summary>
    ''' Every handler differs only in its number; a new table button needs the same three steps in
    ''' the same order, with matching values for vitri and the label.
    ''' </summary>
    Private Sub bt_ban_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_30.Click
        vitri = 30
        lbl_vi_tri_ban.Text = "30"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_31.Click
        vitri = 31
        lbl_vi_tri_ban.Text = "31"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_32.Click
        vitri = 32
        lbl_vi_tri_ban.Text = "32"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_33.Click
        vitri = 33
        lbl_vi_tri_ban.Text = "33"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_34.Click
        vitri = 34
        lbl_vi_tri_ban.Text = "34"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_35.Click
        vitri = 35
        lbl_vi_tri_ban.Text = "35"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_36.Click
        vitri = 36
        lbl_vi_tri_ban.Text = "36"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_37.Click
        vitri = 37
        lbl_vi_tri_ban.Text = "37"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_38.Click
        vitri = 38
        lbl_vi_tri_ban.Text = "38"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_39.Click
        vitri = 39
        lbl_vi_tri_ban.Text = "39"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_40.Click
        vitri = 40
        lbl_vi_tri_ban.Text = "40"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_41.Click
        vitri = 41
        lbl_vi_tri_ban.Text = "41"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_42.Click
        vitri = 42
        lbl_vi_tri_ban.Text = "42"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_43.Click
        vitri = 43
        lbl_vi_tri_ban.Text = "43"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_44.Click
        vitri = 44
        lbl_vi_tri_ban.Text = "44"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_45.Click
        vitri = 45
        lbl_vi_tri_ban.Text = "45"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_46.Click
        vitri = 46
        lbl_vi_tri_ban.Text = "46"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_47.Click
        vitri = 47
        lbl_vi_tri_ban.Text = "47"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_48.Click
        vitri = 48
        lbl_vi_tri_ban.Text = "48"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_49.Click
        vitri = 49
        lbl_vi_tri_ban.Text = "49"
        Call load_ban_chon()
    End Sub
    ''' <summary>
    ''' The handler's number, the label text and vitri must all match; a mismatch would leave vitri
    ''' and lbl_vi_tri_ban disagreeing until the label text next changes.
    ''' </summary>
    Private Sub bt_ban_50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_50.Click
        vitri = 50
        lbl_vi_tri_ban.Text = "50"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_51.Click
        vitri = 51
        lbl_vi_tri_ban.Text = "51"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_52.Click
        vitri = 52
        lbl_vi_tri_ban.Text = "52"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_53.Click
        vitri = 53
        lbl_vi_tri_ban.Text = "53"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_54.Click
        vitri = 54
        lbl_vi_tri_ban.Text = "54"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_55.Click
        vitri = 55
        lbl_vi_tri_ban.Text = "55"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_56.Click
        vitri = 56
        lbl_vi_tri_ban.Text = "56"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_57.Click
        vitri = 57
        lbl_vi_tri_ban.Text = "57"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_58.Click
        vitri = 58
        lbl_vi_tri_ban.Text = "58"
        Call load_ban_chon()
    End Sub
    Private Sub bt_ban_59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_59.Click
        vitri = 59
        lbl_vi_tri_ban.Text = "59"
        Call load_ban_chon()
    End Sub
    ''' <summary>
    ''' Table 60 is the highest number wired up here.
    ''' </summary>
    Private Sub bt_ban_60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ban_60.Click
        vitri = 60
        lbl_vi_tri_ban.Text = "60"
        Call load_ban_chon()
    End Sub
End Class
