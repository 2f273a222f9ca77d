' Shows and saves the receipt print settings kept in the set_print table for the ms_company and
' ms_chuoi values held on Form1. On load the form fills three printer lists with the installed
' printers and reads the connection string from Form1.tx_sql. Load_set_print then copies the first
' matching row into the combo boxes and keeps its ms key. set_info picks a preview image from the
' paper and machine choices, and runs again whenever either of those changes. bt_change writes the
' choices back to the row with that ms key and copies them into Form1's text boxes.
Imports System.Data.SqlClient

Public Class Set_print
    Dim sqlStr As String = ""
    Dim sqlStrhang As String = "Select * from hang"
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    ''' <summary>
    ''' Key of the loaded set_print row, used as the WHERE value on save. It stays Nothing if no row
    ''' was found.
    ''' </summary>
    Dim ms As String
    Private Sub Set_print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Liệt kê tất cả máy in đã cài đặt 
        For Each sPrinters As String In _
            System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ' Each list gets the same printers in the same order, so a saved name can be found in
            ' any of them.
            cb_print1.Items.Add(sPrinters)
            cb_print2.Items.Add(sPrinters)
            cb_print3.Items.Add(sPrinters)
        Next

        ' Form1 must already hold the connection string, company and chain values when this form
        ' loads.
        sqlconec = Form1.tx_sql.Text
        pb_print.SizeMode = PictureBoxSizeMode.StretchImage

        Load_set_print()
    End Sub

    ''' <summary>
    ''' Settings are stored as combo indexes in text form, so a stored "2" for paper selects the
    ''' third item. Only the first returned row is used.
    ''' </summary>
    Sub Load_set_print()
        'đia điểm
        sqlStr = "Select * from set_print where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ms = dt.Rows(0).Item("ms").ToString
                ' Setting these indexes can fire the SelectedIndexChanged handlers below, which
                ' call set_info before every field is filled.
                cb_language.SelectedIndex = dt.Rows(0).Item("bill_language").ToString
                cb_kho_giay.SelectedIndex = dt.Rows(0).Item("paper").ToString
                cb_may_in.SelectedIndex = dt.Rows(0).Item("machine").ToString
                ' An empty saved printer selects index 0. On save, index 0 is written back as an
                ' empty string.
                If dt.Rows(0).Item("print1").ToString = "" Then
                    cb_print1.SelectedIndex = 0
                Else
                    ' Setting Text selects the matching printer in the list. It has no effect on
                    ' the selection if that printer is no longer installed.
                    cb_print1.Text = dt.Rows(0).Item("print1").ToString
                End If
                If dt.Rows(0).Item("print2").ToString = "" Then
                    cb_print2.SelectedIndex = 0
                Else
                    cb_print2.Text = dt.Rows(0).Item("print2").ToString
                End If
                If dt.Rows(0).Item("print3").ToString = "" Then
                    cb_print3.SelectedIndex = 0
                Else
                    cb_print3.Text = dt.Rows(0).Item("print3").ToString
                End If
                'Gọi chương trình kiểm tra show ảnh
                Call set_info()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Paper index 0 shows the K57 image and index 1 shows an A5 image chosen by machine index. Any
    ''' other index shows K80. The machine list is enabled only for A5.
    ''' </summary>
    Sub set_info()
        If cb_kho_giay.SelectedIndex = 0 Then
            'Nếu chọn K57 thì disable cb_may_in 
            cb_may_in.Enabled = False
            pb_print.Image = My.Resources.k57
            pb_print.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            If cb_kho_giay.SelectedIndex = 1 Then
                'Nếu chọn A5 thì enable cb_may_in 
                cb_may_in.Enabled = True
                Select Case cb_may_in.SelectedIndex
                    Case 0
                        'Nếu máy in vừa khổ giấy
                        pb_print.Image = My.Resources.A5
                    Case 1
                        'Nếu máy in khổ A4 đặt A5 canh trái
                        pb_print.Image = My.Resources.A5_lesft
                    Case 2
                        'Nếu máy in khổ A4 đặt A5 canh giữa
                        pb_print.Image = My.Resources.A5_A4_center
                End Select
            Else
                'Nếu chọn K80 thì disable cb_may_in 
                cb_may_in.Enabled = False
                pb_print.Image = My.Resources.k80
                pb_print.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        End If
        pb_print.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub
    ''' <summary>
    ''' Saves the current choices to the row found at load time and mirrors them into Form1 after at
    ''' least one row is updated.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        Dim prin1 As String = ""
        Dim prin2 As String = ""
        Dim prin3 As String = ""
        Try
            ' Index 0 of a printer list is saved as an empty string, not as that printer's name.
            If cb_print1.SelectedIndex <> 0 Then
                prin1 = cb_print1.Text
            End If
            If cb_print2.SelectedIndex <> 0 Then
                prin2 = cb_print2.Text
            End If
            If cb_print3.SelectedIndex <> 0 Then
                prin3 = cb_print3.Text
            End If
            'khai báo chuỗi connect và connect
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            sqlCnn.Open()

            sqlStr = "Update set_print set paper=@paper,"
            sqlStr &= "machine=@machine,bill_language=@bill_language,"
            sqlStr &= "print1=@print1,print2=@print2,print3=@print3"

            sqlStr &= " where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            ' sqlCmd is a field that lives as long as the form, so parameters from an earlier save
            ' are cleared first.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@paper", CStr(cb_kho_giay.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@machine", CStr(cb_may_in.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@bill_language", CStr(cb_language.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@print1", prin1)
            sqlCmd.Parameters.AddWithValue("@print2", prin2)
            sqlCmd.Parameters.AddWithValue("@print3", prin3)
            ' If no row was loaded, ms is Nothing and "" is sent. The update then matches only a
            ' row whose ms is empty.
            sqlCmd.Parameters.AddWithValue("@ms", If(ms, ""))
            ' ExecuteNonQuery returns the number of rows changed. Zero means no row had this ms,
            ' and the failure message is shown.
            Dim kt = sqlCmd.ExecuteNonQuery()
            If kt > 0 Then
                ' Form1 keeps the new indexes and printer names in its text boxes.
                Form1.tx_pr_language.Text = cb_language.SelectedIndex
                Form1.tx_pr_paper.Text = cb_kho_giay.SelectedIndex
                Form1.tx_pr_machine.Text = cb_may_in.SelectedIndex
                Form1.tx_pr_1.Text = prin1
                Form1.tx_pr_2.Text = prin2
                Form1.tx_pr_3.Text = prin3
                MessageBox.Show("Set thành công.")
            Else
                MessageBox.Show("Set thất bại.")
            End If
        Catch ex As Exception
            MessageBox.Show("Set thất bại." & vbCrLf & ex.Message)
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Refreshes the preview and the enabled state of the machine list.
    ''' </summary>
    Private Sub cb_kho_giay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_kho_giay.SelectedIndexChanged
        Call set_info()
    End Sub

    ''' <summary>
    ''' A machine change only alters the preview when A5 paper is selected.
    ''' </summary>
    Private Sub cb_may_in_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_may_in.SelectedIndexChanged
        Call set_info()
    End Sub
End Class
