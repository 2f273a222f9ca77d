Imports System.Data.SqlClient
''' <summary>
''' Keeps the state of one bill. grv_hang lists the stock items. grv_bill holds the bill lines plus
''' one trailing row whose cell 6 carries the total. Hidden labels (lbl_row_hang, lbl_row_bill,
''' lbl_ms_bill, lbl_giam) pass row indexes, the bill id and the discount percent between handlers.
''' Each bill line uses cell 0 for its running number, 1 for the item id, 2 for the name, 3 for the
''' unit, 4 for the unit price after discount, 5 for the quantity and 6 for the line amount.
''' </summary>
Public Class Creat_bill

    '''''khai bao'''''
    Private sqlStr As String = "", sqlStrhang As String = "Select * from hang"
    ''' <summary>
    ''' Connection, command and adapter are shared fields; each query method builds a new connection
    ''' and adapter, and disposes them in its Finally block.
    ''' </summary>
    Private sqlCnn As New SqlConnection
    Private sqlCmd As New SqlCommand
    Private sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Shared table filled by creat_bill and load_bill_detail; the other lookups fill local tables
    ''' instead.
    ''' </summary>
    Private dt As New DataTable
    Private sqlconec As String
    ''' <summary>
    ''' How check_added_bill reports whether the chosen item was already on the bill; add_to_bill
    ''' reads it to choose between appending a line and leaving the bumped one.
    ''' </summary>
    Private bolen_added As Boolean = False
    ''' <summary>
    ''' Scratch numbers shared by nearly every calculation; each method overwrites them, so a value
    ''' holds only within the method that just set it.
    ''' </summary>
    Private sothuc1, sothuc2, sothuc3 As Double
    Private tong1, tong2 As Double
    ''' <summary>
    ''' True once the bill is saved or loaded from the database; while true, double-click and
    ''' barcode adds are refused until the bill is cancelled.
    ''' </summary>
    Private bolen_creat_bill As Boolean
    ''' <summary>
    ''' Result of Search_code_add, read by the two barcode handlers right after the call.
    ''' </summary>
    Private bolen_search_code As Boolean = False
    Private pr_paper As Integer = 0, pr_machine As Integer = 0
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub Creat_bill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 makes add_to_bill price items from grid column 3 (gia), any other index from
        ' column 4 (giasi); info_bill may overwrite this for a saved bill.
        cb_kind_gia.SelectedIndex = 0
        bolen_creat_bill = False

        ' The connection string is read from a text box on Form1, so every query below needs that
        ' form loaded and filled first.
        sqlconec = My.Forms.Form1.tx_sql.Text
        lbl_ten_hang.Text = ""
        ''''neu load qua ms bill lay so can sua
        If My.Forms.QL_ban_hang.lbl_ms_bill.Text.ToString <> "" Then
            lbl_ms_bill.Text = My.Forms.QL_ban_hang.lbl_ms_bill.Text.ToString
            load_bill_detail()
            info_bill()
            info_custome()
        ElseIf My.Forms.QL_ban_hang.lbl_ms_kh.Text.ToString <> "" Then
            lbl_ms_custome.Text = My.Forms.QL_ban_hang.lbl_ms_kh.Text.ToString
            info_custome()
        Else
            lbl_ms_custome.Text = ""
        End If

        ' Load_hang fills the item grid with whatever query sqlStrhang holds after the group list
        ' has been bound.
        Load_nhom_menu()
        Load_hang()
        ' Of these named columns, x5 is the only one left editable; edits to it go through
        ' grv_bill_CellEndEdit.
        grv_bill.Columns("x1").ReadOnly = True
        grv_bill.Columns("x2").ReadOnly = True
        grv_bill.Columns("x3").ReadOnly = True
        grv_bill.Columns("x4").ReadOnly = True
        grv_bill.Columns("x6").ReadOnly = True
        grv_bill.Columns("x7").ReadOnly = True
        ' Reads the paper setting that bt_print_don_hang_Click uses to pick a receipt layout.
        Load_set_print()
        ''''tooltip
        ttip.SetToolTip(tx_code_cus, "Trỏ chuột vào trước khi quét mã thẻ khách để lấy thông tin. Hãy để trống nếu khách không dùng thẻ.")
        ttip.SetToolTip(tx_code, "Trỏ chuột vào trước khi quét mã vạch để thêm hàng vào bill nhanh chóng.")

    End Sub

    ''' <summary>
    ''' Looks up the customer by lbl_ms_custome and fills the contact boxes. It then looks up the
    ''' VIP row named by the customer's code_vip_khach to set lbl_giam, the discount percent that
    ''' add_to_bill applies. Any error is swallowed, leaving the boxes as they were.
    ''' </summary>
    Private Sub info_custome()
        sqlStr = "Select top 1 * from custome where ms = @ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_custome.Text)
        Dim dt As New DataTable

        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                tx_name.Text = dt.Rows(0).Item("name_khach").ToString
                tx_sdt.Text = dt.Rows(0).Item("sdt").ToString
                tx_code_cus.Text = dt.Rows(0).Item("code_khach").ToString
                tx_dia_chi.Text = dt.Rows(0).Item("diachi").ToString
                ''''''load code vip
                sqlStr = "Select top 1 * from vip where ms = @ms"
                Dim ms_vip As String = dt.Rows(0).Item("code_vip_khach").ToString
                ' The customer's VIP code is copied into ms_vip before the table is cleared and
                ' refilled for the VIP lookup, because the clear drops that row.
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", ms_vip)
                sqlAdap.Fill(dt)
                ' Without a VIP row lbl_giam keeps its previous text, so the discount in force is
                ' whatever was last loaded.
                If dt.Rows.Count > 0 Then
                    lbl_giam.Text = dt.Rows(0).Item("giam").ToString
                    tx_code_vip.Text = dt.Rows(0).Item("ma").ToString


                End If

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

   
    ''' <summary>
    ''' Fills the group combo for the logged-in company (Form1.tx_ms_company); msnhom is the value
    ''' the item filters use, tennhom the text shown.
    ''' </summary>
    Private Sub Load_nhom_menu()

        sqlStr = "Select * from nhomhang where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim ds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            cb_nhom_set.DataSource = ds.Tables(0)
            cb_nhom_set.ValueMember = "msnhom"
            cb_nhom_set.DisplayMember = "tennhom"
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the item grid with the rows returned by sqlStrhang. The loop relies on the grid
    ''' keeping one row after Clear. Adding a row for every record except the last then gives one
    ''' grid row per record, and record i goes into grid row i, the last into that remaining row.
    ''' Cells 0–7 hold ms, name, dvt, gia, giasi, soluong, code_hang and code; add_to_bill reads 0–4
    ''' and the barcode search reads 7.
    ''' </summary>
    Private Sub Load_hang()
        Dim i As Integer
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStrhang, sqlCnn)
        grv_hang.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' With no records nothing is written, so the grid stays as Clear left it; query errors
            ' are shown in a message box.
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        grv_hang.Rows.Add()
                    End If

                    grv_hang.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    grv_hang.Rows(i).Cells(1).Value = dt.Rows(i).Item("name")
                    grv_hang.Rows(i).Cells(2).Value = dt.Rows(i).Item("dvt")
                    grv_hang.Rows(i).Cells(3).Value = dt.Rows(i).Item("gia")
                    grv_hang.Rows(i).Cells(4).Value = dt.Rows(i).Item("giasi")
                    grv_hang.Rows(i).Cells(5).Value = dt.Rows(i).Item("soluong")
                    grv_hang.Rows(i).Cells(6).Value = dt.Rows(i).Item("code_hang")
                    grv_hang.Rows(i).Cells(7).Value = dt.Rows(i).Item("code")
                Next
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
    ''' The "Tất cả" entry means no group filter; any other entry filters by its msnhom value. Both
    ''' branches stay within the logged-in company. Errors while building the filter are ignored and
    ''' the grid is left unchanged.
    ''' </summary>
    Private Sub cb_nhom_set_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nhom_set.SelectedValueChanged
        Try
            If cb_nhom_set.Text = "Tất cả" Then
                sqlStrhang = "Select * from hang where ms_company=N'" & Form1.tx_ms_company.Text & "'"
            Else
                sqlStrhang = "Select * from hang where nhom=" & cb_nhom_set.SelectedValue & " and ms_company=N'" & Form1.tx_ms_company.Text & "'"
            End If
            Load_hang()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' An empty search box lists the whole company, optionally limited to the selected group.
    ''' Otherwise names are matched with LIKE around the typed text, with single quotes doubled so
    ''' the text stays inside the N'...' literal.
    ''' </summary>
    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        If tx_tim.Text = "" Then
            sqlStrhang = "Select * from hang where ms_company=N'" & Form1.tx_ms_company.Text & "'"
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang += " and nhom=" & cb_nhom_set.SelectedValue
            End If
        Else 'if co tho tim
            sqlStrhang = "Select * from hang where name like N'%" & tx_tim.Text.Replace("'", "''") & "%' and ms_company=N'" & Form1.tx_ms_company.Text & "'"
            'neu co chon nhom
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang += " and nhom=" & cb_nhom_set.SelectedValue
            End If
        End If
        Load_hang()
    End Sub

    ''' <summary>
    ''' Adding is refused once the bill is saved. The clicked row index is parked in lbl_row_hang
    ''' because add_to_bill and check_added_bill read the item from there. Rows with an empty id are
    ''' ignored, and errors such as having no current row are swallowed.
    ''' </summary>
    Private Sub grv_hang_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_hang.MouseDoubleClick
        If bolen_creat_bill Then
            MessageBox.Show("Bill đã tạo xong hãy hủy bill để làm lại!")
        Else
            Dim row As Integer = grv_hang.CurrentRow.Index
            lbl_row_hang.Text = row
            Try
                If grv_hang.Rows(row).Cells(0).Value.ToString <> "" Then
                    lbl_ms_hang.Text = grv_hang.Rows(row).Cells(0).Value.ToString
                    add_to_bill()
                End If
            Catch ex As Exception
            End Try
        End If
        
    End Sub

    ''' <summary>
    ''' Appends the item in lbl_row_hang to the bill, or bumps its quantity if it is already there.
    ''' It then points lbl_row_bill at the last line and recomputes the total. A new line is written
    ''' at Rows.Count - 2, just above the trailing total row.
    ''' </summary>
    Private Sub add_to_bill()
        Dim i As Integer
        Try
            check_added_bill()
            If bolen_added Then

            Else
                grv_bill.Rows.Add()
                ' The price source follows cb_kind_gia: column 3 (gia) at index 0, column 4
                ' (giasi) otherwise.
                If cb_kind_gia.SelectedIndex = 0 Then
                    sothuc1 = Format(grv_hang.Rows(CInt(lbl_row_hang.Text)).Cells(3).Value, "")
                Else
                    sothuc1 = Format(grv_hang.Rows(CInt(lbl_row_hang.Text)).Cells(4).Value, "")
                End If


                ' Case Else copies item cells 0–2 (id, name, unit) into bill cells 1–3. Cell 0
                ' gets the 1-based line number, which equals Rows.Count - 1 because the total row
                ' is not counted.
                For i = 0 To 6
                    Select Case i
                        Case 0
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_bill.Rows.Count - 1
                        Case 4
                            ' Applies lbl_giam as a percentage: a price of 20000 with giam 10
                            ' gives 20000 - 2000 = 18000, shown as "18,000" since it is over 999.
                            ' Smaller amounts stay plain numbers, so the cells hold a mix of
                            ' numbers and grouped text. Later readers turn these back into Doubles
                            ' through Format(..., "").
                            sothuc2 = Format(lbl_giam.Text, "")
                            'tinh lai tien da giam
                            sothuc3 = sothuc1 - ((sothuc1 * sothuc2) / 100)
                            If sothuc3 > 999 Then
                                grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = Format(sothuc3, "#,#")
                            Else
                                grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = (sothuc3)
                            End If

                        Case 5
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = 1
                        Case 6
                            ' For a quantity of 1 the line amount equals the discounted price just
                            ' written to cell 4.
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(4).Value
                        Case Else
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_hang.Rows(CInt(lbl_row_hang.Text)).Cells(i - 1).Value
                    End Select
                Next
            End If
            ' Whether a line was added or an existing one was bumped, lbl_row_bill points at the
            ' last line. The quantity and remove buttons then act on that line.
            lbl_row_bill.Text = grv_bill.RowCount - 2
            lbl_ten_hang.Text = grv_bill.Rows(grv_bill.RowCount - 2).Cells(2).Value.ToString

            tong_bill()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Scans every bill line for the item id found in grid row lbl_row_hang. Each match gets its
    ''' quantity raised by one and its amount recomputed from its own stored price, so the discount
    ''' applied when the line was first added is kept. The outcome goes to bolen_added; the function
    ''' sets no return value of its own.
    ''' </summary>
    Public Function check_added_bill() As Boolean
        bolen_added = False
        If grv_bill.Rows.Count > 1 Then
            For i = 0 To grv_bill.Rows.Count - 2
                If grv_bill.Rows(i).Cells(1).Value = grv_hang.Rows(CInt(lbl_row_hang.Text)).Cells(0).Value Then
                    sothuc1 = Format(grv_bill.Rows(i).Cells(4).Value.ToString, "")
                    sothuc2 = Format(grv_bill.Rows(i).Cells(5).Value.ToString, "")
                    sothuc2 = sothuc2 + 1
                    ' For example, price "18,000" with quantity 2 becomes quantity 3 and amount
                    ' 54000, stored as "54,000".
                    tong1 = sothuc2 * sothuc1
                    grv_bill.Rows(i).Cells(5).Value = sothuc2
                    If tong1 > 999 Then
                        grv_bill.Rows(i).Cells(6).Value = Format(tong1, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(6).Value = tong1
                    End If

                    bolen_added = True
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Lets only digits, the comma (44) and backspace (8) through; any other key press is marked
    ''' handled and dropped.
    ''' </summary>
    Private Sub tx_sl_them_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_sl_them.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And (e.KeyChar <> ChrW(44)) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' After an edit in the bill grid, text containing anything but digits, commas or minus signs
    ''' resets the cell to 0 and shows a message. An empty cell becomes 0. The row amount is then
    ''' recomputed as cell 4 × cell 5, followed by the bill total.
    ''' </summary>
    Private Sub grv_bill_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grv_bill.CellEndEdit
        Dim st As String
        Dim c As Char
        Try
            If grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString <> "" Then
                st = grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                For Each c In st
                    If Not Char.IsDigit(c) And (c <> ChrW(44)) And (c <> ChrW(45)) Then
                        grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
                        MessageBox.Show("Chỉ được nhập số!")
                        Exit Sub
                    End If
                Next
            Else
                grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            End If
            sothuc1 = Format((grv_bill.Rows(e.RowIndex).Cells(4).Value), "")
            sothuc2 = Format((grv_bill.Rows(e.RowIndex).Cells(5).Value), "")
            ' For example, price 18000 and quantity 4 give 72000, stored as "72,000"; results of
            ' 999 or less stay plain numbers.
            tong1 = sothuc2 * sothuc1
            If tong1 > 999 Then
                grv_bill.Rows(e.RowIndex).Cells(6).Value = Format(tong1, "#,#")
            Else
                grv_bill.Rows(e.RowIndex).Cells(6).Value = tong1
            End If

            If sothuc1 > 999 Then
                grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(sothuc1, "#,#")
            Else
                grv_bill.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = sothuc1
            End If
            tong_bill()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clicking a bill line makes it the target of the quantity and remove buttons through
    ''' lbl_row_bill, and shows its name.
    ''' </summary>
    Private Sub grv_bill_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_bill.MouseClick
        Try
            Dim row As Integer = grv_bill.CurrentRow.Index
            lbl_row_bill.Text = row
            lbl_ten_hang.Text = grv_bill.Rows(row).Cells(2).Value.ToString
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds the number in tx_sl_them to the quantity of line lbl_row_bill and recomputes its
    ''' amount. For example, price 18000, quantity 3 and add 2 give quantity 5 and amount 90000.
    ''' Both values are stored ungrouped.
    ''' </summary>
    Private Sub bt_them_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_them_sl.Click
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = Format(grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 + sothuc3
                tong2 = sothuc1 * tong1
                grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value = (tong1)
                grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value = (tong2)
                tong_bill()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Works like the add button but subtracts: price 18000, quantity 5 and subtract 2 give
    ''' quantity 3 and amount 54000.
    ''' </summary>
    Private Sub bt_giam_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_giam_sl.Click
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = Format(grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 - sothuc3
                tong2 = sothuc1 * tong1
                grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value = (tong1)
                grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value = (tong2)
                tong_bill()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes line lbl_row_bill, renumbers cell 0 as 1..n across the remaining lines so the
    ''' numbering has no gaps, and recomputes the total.
    ''' </summary>
    Private Sub bt_remove_mon_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_mon_bill.Click
        Dim i As Integer
        Try
            grv_bill.Rows.RemoveAt(CInt(lbl_row_bill.Text))
            If grv_bill.Rows.Count > 1 Then
                For i = 0 To grv_bill.Rows.Count - 2
                    grv_bill.Rows(i).Cells(0).Value = i + 1
                Next
            End If
            tong_bill()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, requires a name of at least two characters and at least one bill line
    ''' (Rows.Count &lt; 2 means only the total row is left). On success, adding is locked and the
    ''' change, cancel and print buttons are enabled. Stock counts are then reloaded and
    ''' QL_ban_hang's bill timer is started.
    ''' </summary>
    Private Sub bt_creat_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_creat_bill.Click
        If MsgBox("Bạn muốn tạo bill này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_name.Text.Length < 2 Then
                MessageBox.Show("Vui lòng nhập tên khách hàng!")
                tx_name.Focus()
                Exit Sub
            End If
            If grv_bill.Rows.Count < 2 Then
                MessageBox.Show("Bill chưa có hàng nào!")
                Exit Sub
            End If

            If creat_bill() Then

                bolen_creat_bill = True
                bt_creat_bill.Enabled = False
                bt_change_bill.Enabled = True
                bt_remove_bill.Enabled = True
                bt_print_don_hang.Enabled = True
                bt_print_xuat_kho.Enabled = True
                Load_hang()
                My.Forms.QL_ban_hang.ti_load_bill.Start()
            Else
                ' On failure the follow-up buttons stay disabled and adding remains possible.
                bolen_creat_bill = False
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_don_hang.Enabled = False
                bt_print_xuat_kho.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the bill in one transaction: the header first, then the detail lines, then the stock
    ''' decrements. The commit is reached only on the full success path. Every other exit leaves the
    ''' transaction uncommitted, and closing the connection in Finally rolls it back.
    ''' </summary>
    Public Function creat_bill() As Boolean
        Dim sl As Integer, i As Integer, Row As Integer
        Try
            ' The total comes from the total row that tong_bill keeps up to date.
            tong1 = Format(grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value, "")

            ' An empty paid amount means fully paid (tra = total), and an empty debt means 0.
            ' tx_no is empty whenever tx_tra_TextChanged formats a zero debt with "#,#", so a
            ' fully paid bill reaches this point as 0.
            If tx_tra.Text.ToString <> "" Then
                sothuc1 = Format(tx_tra.Text, "")
            Else
                sothuc1 = tong1
            End If

            If tx_no.Text.ToString <> "" Then
                sothuc2 = Format(tx_no.Text, "")
            Else
                sothuc2 = 0
            End If
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn

            sqlStr = "Insert into bill (ms_khach,ms_vip,name_khach,"
            sqlStr += "tongtien,tra,conno,sdt_khach,diachi_khach,trangthai,batdau,ketthuc,nhanvien,kind_sale,ms_nv,ms_company) "
            sqlStr += "Values(@ms_khach,@ms_vip,"
            sqlStr += "@name_khach,"

            sqlStr += "@tongtien,"
            sqlStr += "@tra,"
            sqlStr += "@conno,"

            sqlStr += "@sdt_khach,"
            sqlStr += "@diachi_khach,"
            ' New bills get trangthai "0", and their start and end times are both set from the
            ' server clock.
            sqlStr += "N'" & 0 & "',GetDate(),GetDate(),"
            sqlStr += "@nhanvien,"
            sqlStr += "@kind_sale,"
            sqlStr += "@ms_nv,@ms_company)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_khach", lbl_ms_custome.Text)
            sqlCmd.Parameters.AddWithValue("@ms_vip", tx_code_vip.Text)
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@tongtien", CStr(tong1))
            sqlCmd.Parameters.AddWithValue("@tra", CStr(sothuc1))
            sqlCmd.Parameters.AddWithValue("@conno", CStr(sothuc2))
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@diachi_khach", tx_dia_chi.Text)
            sqlCmd.Parameters.AddWithValue("@nhanvien", Form1.tx_name_login.Text)
            sqlCmd.Parameters.AddWithValue("@kind_sale", CStr(cb_kind_gia.SelectedIndex))
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCnn.Open()
            ' BeginTransaction needs the connection open, and every later command on sqlCmd runs
            ' inside this transaction.
            sqlCmd.Transaction = sqlCnn.BeginTransaction()
            i = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                ' The new bill id is taken as the highest ms among open (trangthai 0) bills with
                ' this customer name in the company. The select is given the same transaction,
                ' which SqlClient requires on a connection with a pending local transaction, and
                ' this also lets it see the uncommitted insert.
                sqlStr = "Select top 1 * from bill where name_khach = @name_khach And trangthai = N'"
                sqlStr += "0' and ms_company=@ms_company order by ms desc"
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@name_khach", tx_name.Text)
                sqlAdap.SelectCommand.Transaction = sqlCmd.Transaction
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)

                If dt.Rows.Count > 0 Then
                    lbl_ms_bill.Text = dt.Rows(0).Item("ms").ToString
                    ' Inserts one detail row per bill line. Price and amount pass through
                    ' Format(..., "") into Doubles, so grouped text such as "18,000" is stored as
                    ' the number 18000.
                    For Row = 0 To grv_bill.Rows.Count - 2
                        sqlStr = "Insert into bill_detail (ms_bill,ms_hang,tenhang,dvt,"
                        sqlStr += "gia,sl,tien) "
                        sqlStr += "Values(@ms_bill,@ms_hang,@tenhang,@dvt,@gia,@sl,@tien)"
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                        sqlCmd.Parameters.AddWithValue("@ms_hang", Convert.ToString(grv_bill.Rows(Row).Cells(1).Value))
                        sqlCmd.Parameters.AddWithValue("@tenhang", grv_bill.Rows(Row).Cells(2).Value.ToString)
                        sqlCmd.Parameters.AddWithValue("@dvt", grv_bill.Rows(Row).Cells(3).Value.ToString)
                        sothuc2 = Format(grv_bill.Rows(Row).Cells(4).Value, "")
                        sqlCmd.Parameters.AddWithValue("@gia", CStr(sothuc2))
                        sqlCmd.Parameters.AddWithValue("@sl", Convert.ToString(grv_bill.Rows(Row).Cells(5).Value))
                        sothuc1 = Format(grv_bill.Rows(Row).Cells(6).Value, "")
                        sqlCmd.Parameters.AddWithValue("@tien", CStr(sothuc1))
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        i = sqlCmd.ExecuteNonQuery
                    Next
                    ''update so luong hang
                    If i > 0 Then

                        ' Subtracts each sold quantity from the item's soluong; again only the
                        ' last update's row count decides whether to commit.
                        For Row = 0 To grv_bill.Rows.Count - 2
                            tong1 = Format(grv_bill.Rows(Row).Cells(5).Value, "")
                            sqlStr = "Update hang set soluong = soluong - @sl where ms=@ms"
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@sl", tong1)
                            sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(Row).Cells(1).Value))
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            i = sqlCmd.ExecuteNonQuery
                        Next
                        
                        If i > 0 Then
                            sqlCmd.Transaction.Commit()
                            Return True
                        Else
                            Return False
                        End If

                    Else
                        Return False
                    End If
                End If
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
    End Function

    ''' <summary>
    ''' Sums cell 6 over every row whose name cell shows text, which leaves out the total row
    ''' itself. The sum is written into the total row and tx_tong. For example, lines "54,000" and
    ''' 900 give 54900, shown as "54,900".
    ''' </summary>
    Private Sub tong_bill()
        Dim i As Integer
        tong1 = 0
        For i = 0 To grv_bill.Rows.Count - 1
            If grv_bill.Rows(i).Cells(2).FormattedValue <> "" Then
                sothuc1 = Format(grv_bill.Rows(i).Cells(6).Value, "")
                tong1 += sothuc1
            End If
        Next
        If tong1 > 999 Then
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value = Format(tong1, "#,#")
            tx_tong.Text = Format(tong1, "#,#")
        Else
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value = tong1
            tx_tong.Text = tong1
        End If

    End Sub

    ''' <summary>
    ''' Applies the same name and line checks as creating, then calls change_bill and only reports
    ''' its result.
    ''' </summary>
    Private Sub bt_change_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change_bill.Click
        If MsgBox("Bạn muốn thay đổi bill này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_name.Text.Length < 2 Then
                MessageBox.Show("Vui lòng nhập tên khách hàng!")
                tx_name.Focus()
                Exit Sub
            End If
            If grv_bill.Rows.Count < 2 Then
                MessageBox.Show("Bill chưa có hàng nào!")
                Exit Sub
            End If
            If change_bill() = True Then
                MessageBox.Show("Thay đổi bill thành công!")
            Else
                MessageBox.Show("Thay đổi bill thất bại!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites a saved bill in one transaction. It updates the header and marks it trangthai "1",
    ''' gives back the stock held by the old detail lines and deletes them. It then inserts the
    ''' current grid lines and subtracts their quantities. Only the full success path commits; other
    ''' exits are rolled back when the connection closes.
    ''' </summary>
    Public Function change_bill() As Boolean
        Dim sl As Integer, i As Integer, Row As Integer
        tong1 = Format(grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value, "")

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ''update lai bill
            sqlStr = "Update bill set ms_khach=@ms_khach,"
            sqlStr += "ms_vip=@ms_vip,"
            sqlStr += "name_khach=@name_khach,"
            sqlStr += "tongtien=@tongtien,"
            sqlStr += "sdt_khach=@sdt_khach,"
            sqlStr += "trangthai=N'" & 1 & "',"
            sqlStr += "ketthuc=GetDate()"
            sqlStr += "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_khach", lbl_ms_custome.Text)
            sqlCmd.Parameters.AddWithValue("@ms_vip", tx_code_vip.Text)
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@tongtien", CStr(tong1))
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_bill.Text)
            sqlCnn.Open()
            sqlCmd.Transaction = sqlCnn.BeginTransaction()
            i = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                '''tra lai so luong cu va xoa chi tiet bill detail
                sqlStr = "Update hang set soluong = soluong + (select sum(sl) from bill_detail where ms_hang = hang.ms and ms_bill=@ms_bill) "
                sqlStr += "where ms in (select ms_hang from bill_detail where ms_bill=@ms_bill); "
                sqlStr += "Delete from bill_detail where ms_bill=@ms_bill"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                i = sqlCmd.ExecuteNonQuery
                '''nhap lai
                If i > 0 Then

                    If i > 0 Then
                        ''''nhap chi tiet bill
                        For Row = 0 To grv_bill.Rows.Count - 2
                            sqlStr = "Insert into bill_detail (ms_bill,ms_hang,tenhang,dvt,"
                            sqlStr += "gia,sl,tien) "
                            sqlStr += "Values(@ms_bill,@ms_hang,@tenhang,@dvt,@gia,@sl,@tien)"
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                            sqlCmd.Parameters.AddWithValue("@ms_hang", Convert.ToString(grv_bill.Rows(Row).Cells(1).Value))
                            sqlCmd.Parameters.AddWithValue("@tenhang", grv_bill.Rows(Row).Cells(2).Value.ToString)
                            sqlCmd.Parameters.AddWithValue("@dvt", grv_bill.Rows(Row).Cells(3).Value.ToString)
                            sqlCmd.Parameters.AddWithValue("@gia", Convert.ToString(grv_bill.Rows(Row).Cells(4).Value))
                            sqlCmd.Parameters.AddWithValue("@sl", Convert.ToString(grv_bill.Rows(Row).Cells(5).Value))
                            sqlCmd.Parameters.AddWithValue("@tien", Convert.ToString(grv_bill.Rows(Row).Cells(6).Value))
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            i = sqlCmd.ExecuteNonQuery
                        Next

                        If i > 0 Then
                            ''update so luong hang
                            For Row = 0 To grv_bill.Rows.Count - 2
                                tong1 = Format(grv_bill.Rows(Row).Cells(5).Value, "")
                                sqlStr = "Update hang set soluong = soluong - @sl where ms=@ms"
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@sl", tong1)
                                sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(Row).Cells(1).Value))
                                sqlCmd.CommandText = sqlStr
                                sqlCmd.CommandType = CommandType.Text
                                i = sqlCmd.ExecuteNonQuery
                            Next
                            If i > 0 Then
                                ' The commit is reached only when the last stock update affected a
                                ' row.
                                sqlCmd.Transaction.Commit()
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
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
    End Function

    ''' <summary>
    ''' A successful cancel returns the form to the unsaved state. Adding is allowed again and only
    ''' the create button stays enabled; stock is reloaded and QL_ban_hang's bill timer restarted.
    ''' </summary>
    Private Sub bt_remove_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_bill.Click
        If MsgBox("Bạn muốn hủy bill này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_bill() = True Then
                MessageBox.Show("Hủy bill thành công!")
                bolen_creat_bill = False
                bt_creat_bill.Enabled = True
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_don_hang.Enabled = False
                bt_print_xuat_kho.Enabled = False
                Load_hang()
                My.Forms.QL_ban_hang.ti_load_bill.Start()
            Else
                MessageBox.Show("Hủy bill thất bại!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the bill header, then its detail rows, then adds each grid line's quantity back to
    ''' stock. Any error is swallowed, and the function then returns False.
    ''' </summary>
    Public Function remove_bill() As Boolean
        Dim sl As Integer, i As Integer, Row As Integer
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Delete from bill "
            sqlStr += "where ms=@ms"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_bill.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCnn.Open()
            i = sqlCmd.ExecuteNonQuery
            ' If no bill row was deleted, the function falls through and returns False without
            ' touching details or stock.
            If i > 0 Then

                sqlStr = "Delete from bill_detail where ms_bill=@ms_bill"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                i = sqlCmd.ExecuteNonQuery
                If i > 0 Then
                    ''update so luong hang
                    For Row = 0 To grv_bill.Rows.Count - 2
                        tong1 = Format(grv_bill.Rows(Row).Cells(5).Value, "")
                        sqlStr = "Update hang set soluong = soluong + @sl where ms=@ms"
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@sl", tong1)
                        sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(Row).Cells(1).Value))

                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text

                        i = sqlCmd.ExecuteNonQuery
                    Next
                    If i > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                Else  'neu kh xoa dc thi return 0
                    Return False
                End If

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Copies each line's displayed text (cells 0–6) and the customer's name, address and phone
    ''' into the stock-out print form. It then hides this form and QL_ban_hang and starts the print
    ''' form's timer.
    ''' </summary>
    Private Sub bt_print_xuat_kho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_print_xuat_kho.Click
        Dim i, j As Integer
        pr_xuat_kho.Show()
        pr_xuat_kho.tx_name.Text = tx_name.Text
        pr_xuat_kho.tx_diachi.Text = tx_dia_chi.Text
        pr_xuat_kho.tx_dt.Text = tx_sdt.Text
        pr_xuat_kho.grv_bill.Rows.Clear()
        For i = 0 To grv_bill.Rows.Count - 2
            pr_xuat_kho.grv_bill.Rows.Add()
            For j = 0 To 6
                pr_xuat_kho.grv_bill.Rows(i).Cells(j).Value = grv_bill.Rows(i).Cells(j).FormattedValue
            Next
        Next
        Hide()
        My.Forms.QL_ban_hang.Hide()
        pr_xuat_kho.ti_print.Start()
        pr_xuat_kho.grv_bill.ClearSelection()
    End Sub

    Private Sub bt_print_don_hang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_print_don_hang.Click
        Dim i, j As Integer
        ' A lbl_pr_paper value of "0" selects pr_hoa_don_k57; any other value selects pr_hoa_don,
        ' the 80 mm layout.
        If (lbl_pr_paper.Text = "0") Then
            pr_hoa_don_k57.Show()

            pr_hoa_don_k57.grv_bill.Rows.Clear()
            For i = 0 To grv_bill.Rows.Count - 2
                pr_hoa_don_k57.grv_bill.Rows.Add()
                For j = 0 To 6
                    pr_hoa_don_k57.grv_bill.Rows(i).Cells(j).Value = grv_bill.Rows(i).Cells(j).FormattedValue
                Next
            Next
            ''total
            pr_hoa_don_k57.grv_bill.Rows(pr_hoa_don_k57.grv_bill.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 8, FontStyle.Bold)
            pr_hoa_don_k57.grv_bill.Rows(pr_hoa_don_k57.grv_bill.Rows.Count - 1).Cells(6).Style.Font = New Font("Arial", 8, FontStyle.Bold)
            ' The print grid's last row becomes its total row: it is labeled in bold and given the
            ' value from this form's total row.
            pr_hoa_don_k57.grv_bill.Rows(pr_hoa_don_k57.grv_bill.Rows.Count - 1).Cells(2).Value = "Tổng"
            pr_hoa_don_k57.grv_bill.Rows(pr_hoa_don_k57.grv_bill.Rows.Count - 1).Cells(6).Value = grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value
            Hide()
            My.Forms.QL_ban_hang.Hide()
            ' The grid, the form and the panel each grow by 22 pixels per print-grid row so every
            ' line stays visible; for example, 5 rows add 110 pixels.
            pr_hoa_don_k57.grv_bill.Height += 22 * (pr_hoa_don_k57.grv_bill.RowCount)
            pr_hoa_don_k57.Height += 22 * (pr_hoa_don_k57.grv_bill.RowCount)
            pr_hoa_don_k57.Panel1.Height += 22 * (pr_hoa_don_k57.grv_bill.RowCount)
            pr_hoa_don_k57.ti_print.Start()

        Else ''khổ 80mm
            pr_hoa_don.Show()

            pr_hoa_don.tx_name.Text = tx_name.Text
            pr_hoa_don.tx_diachi.Text = tx_dia_chi.Text
            pr_hoa_don.tx_dt.Text = tx_sdt.Text
            pr_hoa_don.grv_bill.Rows.Clear()
            For i = 0 To grv_bill.Rows.Count - 2
                pr_hoa_don.grv_bill.Rows.Add()
                For j = 0 To 6
                    pr_hoa_don.grv_bill.Rows(i).Cells(j).Value = grv_bill.Rows(i).Cells(j).FormattedValue
                Next
                
            Next
            ''total
            pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 10, FontStyle.Bold)
            pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(6).Style.Font = New Font("Arial", 10, FontStyle.Bold)
            pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(2).Value = "Tổng cộng"
            pr_hoa_don.grv_bill.Rows(pr_hoa_don.grv_bill.Rows.Count - 1).Cells(6).Value = grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value
            Hide()
            My.Forms.QL_ban_hang.Hide()

            pr_hoa_don.ti_print.Start()
            pr_hoa_don.grv_bill.ClearSelection()
        End If


    End Sub

    ''' <summary>
    ''' Loads a saved bill's lines into grv_bill using the same cell layout as add_to_bill, then
    ''' recomputes the total. When any line exists, it marks the bill as saved and enables the
    ''' change, cancel and print buttons.
    ''' </summary>
    Private Sub load_bill_detail()

        sqlStr = "Select * from bill_detail where ms_bill=@ms_bill"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
        grv_bill.Rows.Clear()
        Dim i As Integer
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    grv_bill.Rows.Add()
                    ' Each new row lands at Rows.Count - 2, just above the total row; amounts over
                    ' 999 are grouped as elsewhere.
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(0).Value = i + 1
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(1).Value = dt.Rows(i).Item("ms_hang")
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(2).Value = dt.Rows(i).Item("tenhang")
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(3).Value = dt.Rows(i).Item("dvt")
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(4).Value = dt.Rows(i).Item("gia")
                    grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(5).Value = dt.Rows(i).Item("sl")
                    sothuc1 = Format(dt.Rows(i).Item("tien"), "")
                    If sothuc1 > 999 Then
                        grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(6).Value = Format(sothuc1, "#,#")
                    Else
                        grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(6).Value = sothuc1
                    End If

                Next
                tong_bill()
                ''''update cho biet bill da tao
                bolen_creat_bill = True
                bt_creat_bill.Enabled = False
                bt_change_bill.Enabled = True
                bt_remove_bill.Enabled = True
                bt_print_don_hang.Enabled = True
                bt_print_xuat_kho.Enabled = True
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the bill header into the form: customer id and contact, price kind, and the total,
    ''' paid and debt amounts, each grouped when over 999.
    ''' </summary>
    Private Sub info_bill()

        sqlStr = "Select * from bill where ms = @ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_bill.Text)
        Dim dt As New DataTable

        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_custome.Text = dt.Rows(0).Item("ms_khach").ToString
                tx_name.Text = dt.Rows(0).Item("name_khach").ToString
                tx_sdt.Text = dt.Rows(0).Item("sdt_khach").ToString
                tx_code_vip.Text = dt.Rows(0).Item("ms_vip").ToString
                tx_dia_chi.Text = dt.Rows(0).Item("diachi_khach").ToString
                ' The stored kind_sale text is converted to the combo index; it was saved from
                ' SelectedIndex, so the same price column choice is restored.
                cb_kind_gia.SelectedIndex = dt.Rows(0).Item("kind_sale").ToString
                sothuc1 = Format(dt.Rows(0).Item("tongtien").ToString, "")
                sothuc2 = Format(dt.Rows(0).Item("tra").ToString, "")
                sothuc3 = Format(dt.Rows(0).Item("conno").ToString, "")
                If sothuc1 > 999 Then
                    tx_tong.Text = Format(sothuc1, "#,#")
                Else
                    tx_tong.Text = sothuc1
                End If
                If sothuc2 > 999 Then
                    tx_tra.Text = Format(sothuc2, "#,#")
                Else
                    tx_tra.Text = sothuc2
                End If
                If sothuc3 > 999 Then
                    tx_no.Text = Format(sothuc3, "#,#")
                Else
                    tx_no.Text = sothuc3
                End If
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same digit, comma and backspace filter as the quantity box.
    ''' </summary>
    Private Sub tx_tong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_tong.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And (e.KeyChar <> ChrW(44)) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit, comma and backspace filter as the quantity box.
    ''' </summary>
    Private Sub tx_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_no.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And (e.KeyChar <> ChrW(44)) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit, comma and backspace filter as the quantity box.
    ''' </summary>
    Private Sub tx_tra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_tra.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And (e.KeyChar <> ChrW(44)) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the debt equal to total minus paid: a total of "54,900" and paid "50,000" give
    ''' "4,900". An empty paid box counts as 0, and a zero result formats with "#,#" to empty text.
    ''' </summary>
    Private Sub tx_tra_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_tra.TextChanged
        sothuc1 = Format(tx_tong.Text, "")
        If tx_tra.Text <> "" Then
            sothuc2 = Format(tx_tra.Text, "")
        Else
            sothuc2 = 0
        End If
        sothuc3 = sothuc1 - sothuc2
        tx_no.Text = Format(sothuc3, "#,#")
    End Sub

    Private Sub tx_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_code.TextChanged
        If tx_code.Text.Length > 1 Then
        End If
    End Sub

    ''' <summary>
    ''' Stops itself first, so each start of the timer gives exactly one barcode lookup. A match
    ''' adds that item the same way a double-click does; a miss shows a message.
    ''' </summary>
    Private Sub ti_seach_code_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_seach_code.Tick
        Dim a As Integer
        ti_seach_code.Stop()
        Search_code_add()

        If bolen_search_code Then
            If bolen_creat_bill Then
                MessageBox.Show("Bill đã tạo xong hãy hủy bill để làm lại!")
            Else
                a = CInt(lbl_row_hang.Text)
                Try
                    If grv_hang.Rows(a).Cells(0).Value.ToString <> "" Then
                        lbl_ms_hang.Text = grv_hang.Rows(a).Cells(0).Value.ToString
                        add_to_bill()
                    End If
                Catch ex As Exception
                End Try
            End If

        Else
            MessageBox.Show("Hàng này không thấy Nhóm cần tìm!")
        End If
    End Sub

    ''' <summary>
    ''' Finds the item grid row whose cell 7 equals tx_code and stores its index in lbl_row_hang.
    ''' The loop does not stop at a match, so with repeated codes the last one wins. The box is
    ''' cleared only when the grid has more than one row, and the result goes to bolen_search_code.
    ''' </summary>
    Public Function Search_code_add() As Boolean
        Dim i As Integer
        bolen_search_code = False
        If grv_hang.Rows.Count > 1 Then
            For i = 0 To grv_hang.Rows.Count - 1
                If grv_hang.Rows(i).Cells(7).Value.ToString = tx_code.Text Then
                    bolen_search_code = True
                    lbl_row_hang.Text = i
                End If
            Next
            tx_code.Clear()
        End If
    End Function

    ''' <summary>
    ''' Runs the same barcode lookup and add path as the timer tick, on a button press.
    ''' </summary>
    Private Sub bt_tim_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim_code.Click
        Dim a As Integer
        Search_code_add()
        If bolen_search_code Then
            If bolen_creat_bill Then
                MessageBox.Show("Bill đã tạo xong hãy hủy bill để làm lại!")
            Else
                a = CInt(lbl_row_hang.Text)
                Try
                    If grv_hang.Rows(a).Cells(0).Value.ToString <> "" Then
                        lbl_ms_hang.Text = grv_hang.Rows(a).Cells(0).Value.ToString
                        add_to_bill()
                    End If
                Catch ex As Exception
                End Try
            End If

        Else
            MessageBox.Show("Hàng này không thấy Nhóm cần tìm!")
        End If
    End Sub

    Private Sub tx_code_cus_Click(sender As Object, e As EventArgs) Handles tx_code_cus.Click
        ' Makes Enter in the customer-code box press bt_tim_code_cus.
        AcceptButton = bt_tim_code_cus
    End Sub

    Private Sub tx_code_cus_GotFocus(sender As Object, e As EventArgs) Handles tx_code_cus.GotFocus
        AcceptButton = bt_tim_code_cus
    End Sub

    Private Sub tx_code_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx_code.GotFocus
        ' Makes Enter in the barcode box press bt_tim_code.
        AcceptButton = bt_tim_code
    End Sub

    Private Sub tx_code_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx_code.Click
        AcceptButton = bt_tim_code
    End Sub

    ''' <summary>
    ''' A miss clears the box so the next code starts from empty text.
    ''' </summary>
    Private Sub bt_tim_code_cus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim_code_cus.Click
        If Not Search_code_cus() Then
            MessageBox.Show("Mã khách hàng này chưa đăng ký!")
            tx_code_cus.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Finds a customer by card code within the company, fills the id and contact boxes, then loads
    ''' the VIP discount the same way info_custome does. Returns True when the customer exists, even
    ''' without a VIP row, and False on no match or any error.
    ''' </summary>
    Public Function Search_code_cus() As Boolean

        sqlStr = "Select top 1 * from custome where code_khach = @code_khach and ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@code_khach", tx_code_cus.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_custome.Text = dt.Rows(0).Item("ms").ToString
                tx_name.Text = dt.Rows(0).Item("name_khach").ToString
                tx_sdt.Text = dt.Rows(0).Item("sdt").ToString
                tx_dia_chi.Text = dt.Rows(0).Item("diachi").ToString
                ''''''load code vip
                sqlStr = "Select top 1 * from vip where ms = @ms"
                Dim ms_vip As String = dt.Rows(0).Item("code_vip_khach").ToString
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", ms_vip)
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    lbl_giam.Text = dt.Rows(0).Item("giam").ToString
                    tx_code_vip.Text = dt.Rows(0).Item("ma").ToString


                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads the first set_print row for the company into lbl_pr_paper and lbl_pr_machine; with no
    ''' row, or on error, the labels keep their current text.
    ''' </summary>
    Private Sub Load_set_print()

        sqlStr = "Select * from set_print where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim ds As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            If ds.Rows.Count > 0 Then
                lbl_pr_paper.Text = ds.Rows(0).Item("paper").ToString
                lbl_pr_machine.Text = ds.Rows(0).Item("machine").ToString
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub

End Class
