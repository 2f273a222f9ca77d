' Records a stock receipt. The user collects ingredients (nguyenlieu) or goods (hang) into
' grv_bill and adjusts their quantities. Saving writes the receipt, its lines and the stock
' increases; deleting it later takes those increases back out. The item list grv_hang is filled by
' Load_nl or Load_hang, running the query that the group combo, the search button and the kind
' combo build into sqlStrhang and sqlParamhang. grv_bill keeps a trailing row below the item
' lines: tong_bill writes the grand total into its cell 6, and creat_bill, add_phieu and the print
' handlers read the total from there. Row positions pass between handlers through lbl_row_hang and
' lbl_row_bill, and bolen_creat_bill locks editing once a receipt is saved or reopened.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Collections.Generic
Public Class Nhap_kho_nl
    ''' <summary>
    ''' Scratch SQL text for every one-off query; each method that uses it assigns it fresh, so no
    ''' value carries from one method to the next.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Item query last built by the group handler or bt_tim_Click; Load_hang and Load_nl run
    ''' whatever it holds with sqlParamhang, and bt_remove_bill_Click reruns it to refresh the
    ''' listed stock figures.
    ''' </summary>
    Dim sqlStrhang As String = "Select * from hang"
    Dim sqlParamhang As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Connection and adapter are replaced by new instances at the start of each data method and
    ''' disposed in its Finally, while sqlCmd is one shared object whose Connection, text and
    ''' parameters each writer method resets.
    ''' </summary>
    Dim sqlCnn As New SqlClient.SqlConnection
    Dim sqlCmd As New SqlClient.SqlCommand
    Dim sqlAdap As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Form-level table filled by creat_bill and Load_xem_nhapkho; Load_hang, Load_nl and load_ton
    ''' declare a local dt that hides this one.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string copied from Form1.tx_sql at load; every data method opens its own
    ''' connection with it.
    ''' </summary>
    Dim sqlconec As String

    Dim bolen_added As Boolean = False
    ''' <summary>
    ''' Numeric scratch values shared by all calculation handlers; each handler overwrites them
    ''' before use, and tong_bill resets tong1, so none can be read back after another handler has
    ''' run.
    ''' </summary>
    Dim sothuc1 As Double
    Dim sothuc2 As Double
    Dim sothuc3 As Double
    Dim tong1 As Double
    Dim tong2 As Double
    ''' <summary>
    ''' True once a receipt is saved or an existing one is opened; the add, quantity and remove
    ''' handlers refuse to change grv_bill while it is set, and it is cleared only by a successful
    ''' delete or a failed save.
    ''' </summary>
    Dim bolen_creat_bill As Boolean
    ''' <summary>
    ''' Result of the last Search_code_add scan; bt_search_code_Click reads this field rather than
    ''' the function's return value.
    ''' </summary>
    Dim bolen_search_code As Boolean = False

    ''' <summary>
    ''' Restarts a timer on QL_ban_hang whenever this form closes.
    ''' </summary>
    Private Sub Nhap_kho_nl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        QL_ban_hang.ti_load_hang.Start()
    End Sub

    ''' <summary>
    ''' Order matters here: setting cb_kind_nl.SelectedIndex to 0 raises its change event when the
    ''' index actually changes, which binds the ingredient groups and, through the group combo's
    ''' change event, fills grv_hang. Only then is an existing receipt opened, because
    ''' Load_xem_nhapkho looks up each line's cells 7 and 8 in grv_hang.
    ''' </summary>
    Private Sub Nhap_kho_nl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sqlconec = Form1.tx_sql.Text
        lbl_ten_hang.Text = ""
        bolen_creat_bill = False
        cb_kind_nl.SelectedIndex = 0
        ' Any value other than "0" in QL_ban_hang.lbl_ms_nhapkho names a saved receipt, which is
        ' opened locked; "0" leaves an empty receipt ready for entry.
        If QL_ban_hang.lbl_ms_nhapkho.Text <> "0" Then
            lbl_ms_bill.Text = QL_ban_hang.lbl_ms_nhapkho.Text
            Load_xem_nhapkho()
        End If

    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cash balance: load_ton fills it from the latest thuchi row, and add_phieu subtracts the
    ''' receipt total from it before writing the new balance.
    ''' </summary>
    Dim ton As Double = 0
    ''' <summary>
    ''' Binds cb_nhom_set to the goods groups of the current company; assigning DataSource changes
    ''' the selection, which fires cb_nhom_set_SelectedValueChanged and so reloads grv_hang with
    ''' goods.
    ''' </summary>
    Private Sub Load_nhom_menu()
        sqlStr = "Select * from nhomhang where ms_company=@ms_company"

        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim ds As New DataSet

        ' A failed query is discarded without a message, and the combo keeps whatever it was bound
        ' to before.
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
    ''' Runs sqlStrhang with sqlParamhang and copies each goods record into grv_hang cells 0–7; cell
    ''' 3 takes gia_mv, which add_to_bill later copies as the bill price.
    ''' </summary>
    Private Sub Load_hang()
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStrhang, sqlCnn)
        For Each p As KeyValuePair(Of String, Object) In sqlParamhang
            sqlAdap.SelectCommand.Parameters.AddWithValue(p.Key, p.Value)
        Next

        ' Clearing before the query means a failed load leaves the list empty rather than stale.
        grv_hang.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1 Step 1

                    ' Rows.Add is skipped for the last record, so n records need n-1 added rows
                    ' plus the one row the grid still holds after Clear; with 3 records, rows 0
                    ' and 1 are added and record 2 is written into the existing last row. An empty
                    ' result adds nothing.
                    If i <> dt.Rows.Count - 1 Then
                        grv_hang.Rows.Add()
                    End If
                    grv_hang.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    grv_hang.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    grv_hang.Rows(i).Cells(2).Value = dt.Rows(i)("dvt")
                    grv_hang.Rows(i).Cells(3).Value = dt.Rows(i)("gia_mv")
                    grv_hang.Rows(i).Cells(4).Value = dt.Rows(i)("soluong")
                    grv_hang.Rows(i).Cells(5).Value = dt.Rows(i)("code_hang")
                    grv_hang.Rows(i).Cells(6).Value = dt.Rows(i)("code")
                    ' Mapping NULL to 0 matters: a DBNull would reach creat_bill as an empty
                    ' string through ToString and be treated like an ingredient line.
                    grv_hang.Rows(i).Cells(7).Value = If(IsDBNull(dt.Rows(i)("ct")), 0, dt.Rows(i)("ct"))
                Next
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds sqlStrhang for the selected group and kind, then reloads grv_hang; the "Tất cả"
    ''' entry drops the nhom filter, and both kinds stay limited to the current company and
    ''' ms_chuoi.
    ''' </summary>
    Private Sub cb_nhom_set_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nhom_set.SelectedValueChanged
        Try
            sqlParamhang.Clear()
            sqlParamhang("@ms_company") = Form1.tx_ms_company.Text
            sqlParamhang("@ms_chuoi") = Form1.tx_ms_chuoi.Text
            ' Index 0 of cb_kind_nl reads nguyenlieu through Load_nl; any other index reads hang
            ' through Load_hang.
            If cb_kind_nl.SelectedIndex = 0 Then
                If cb_nhom_set.Text = "Tất cả" Then
                    sqlStrhang = "Select * from nguyenlieu where ms_company=@ms_company"
                Else
                    sqlStrhang = "Select * from nguyenlieu where nhom=@nhom and ms_company=@ms_company"
                    sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
                End If
                sqlStrhang &= " and ms_chuoi=@ms_chuoi"
                Load_nl()
            Else

                If cb_nhom_set.Text = "Tất cả" Then
                    sqlStrhang = "Select * from hang where ms_company=@ms_company"
                Else
                    sqlStrhang = "Select * from hang where nhom=@nhom and ms_company=@ms_company"
                    sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
                End If
                ' Goods whose ct is nonzero are left out of the group listing; the NULL test is
                ' needed because a NULL ct does not satisfy ct=0.
                sqlStrhang &= " and (ct=0 or ct is null) and ms_chuoi=@ms_chuoi"
                Load_hang()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        sqlParamhang.Clear()
        sqlParamhang("@ms_company") = Form1.tx_ms_company.Text
        sqlParamhang("@ms_chuoi") = Form1.tx_ms_chuoi.Text
        ' @tim is set even when the query text does not use it; the extra parameter is simply sent
        ' along.
        sqlParamhang("@tim") = tx_tim.Text
        If cb_kind_nl.SelectedIndex = 0 Then
            If tx_tim.Text = "" Then
                sqlStrhang = "Select * from nguyenlieu where ms_company=@ms_company"
                If cb_nhom_set.Text <> "Tất cả" Then
                    sqlStrhang &= " and nhom=@nhom"
                    sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
                End If
            Else
                sqlStrhang = "Select * from nguyenlieu where name like N'%' + @tim + N'%' and ms_company=@ms_company"
                If cb_nhom_set.Text <> "Tất cả" Then
                    sqlStrhang &= " and nhom=@nhom"
                    sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
                End If
            End If
            sqlStrhang &= " and ms_chuoi=@ms_chuoi"
            Load_nl()
            ' Exit Sub keeps the ingredient query from falling through into the goods branch
            ' below.
            Exit Sub
        End If
        If tx_tim.Text = "" Then
            sqlStrhang = "Select * from hang where ms_company=@ms_company"
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang &= " and nhom=@nhom"
                sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
            End If
        Else
            sqlStrhang = "Select * from hang where name like N'%' + @tim + N'%' and ms_company=@ms_company"
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang &= " and nhom=@nhom"
                sqlParamhang("@nhom") = cb_nhom_set.SelectedValue
            End If
        End If
        sqlStrhang &= " and ms_chuoi=@ms_chuoi"
        Load_hang()
    End Sub
    ''' <summary>
    ''' Adds the grv_hang row whose index is in lbl_row_hang to grv_bill. If check_added_bill finds
    ''' that item already on the bill, it raises that line's quantity instead. Either way the line's
    ''' index ends up in lbl_row_bill, its name is shown and the total is recomputed. Any error,
    ''' such as a blank lbl_row_hang, is swallowed.
    ''' </summary>
    Private Sub add_to_bill()
        Try

            check_added_bill()
            If Not bolen_added Then
                ' The new row lands just above the trailing row, so right after Add its index is
                ' Rows.Count - 2 and its number is Rows.Count - 1; with one line already present,
                ' Count becomes 3, the row is index 1 and is numbered 2.
                grv_bill.Rows.Add()

                ' Cell map: 0 number, 1–3 from hang cells 0–2 (ms, name, dvt), 4 price from hang
                ' cell 3, 5 quantity 1, 6 amount equal to the price, 7 and 8 copied unchanged from
                ' hang cells 7 and 8.
                For i = 0 To 8 Step 1
                    Select Case i
                        Case 0
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_bill.Rows.Count - 1
                        Case 4
                            ' Price goes through text to Double; values above 999 are stored
                            ' grouped in the current culture's format (25000 becomes "25,000"
                            ' where commas group), and every later reader converts that text back.
                            sothuc1 = Format(grv_hang.Rows(lbl_row_hang.Text).Cells(i - 1).Value, "")
                            If sothuc1 > 999 Then
                                grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = Format(sothuc1, "#,#")
                            Else
                                grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = sothuc1
                            End If
                        Case 5
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = 1
                        Case 6
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(4).Value
                        Case 7
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_hang.Rows(lbl_row_hang.Text).Cells(i).Value
                        Case 8
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_hang.Rows(lbl_row_hang.Text).Cells(i).Value
                        Case Else
                            grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(i).Value = grv_hang.Rows(lbl_row_hang.Text).Cells(i - 1).Value

                    End Select
                Next
            End If
            ' Only a new line needs its index set here; for an existing line, check_added_bill has
            ' already stored the index.
            If Not bolen_added Then
                lbl_row_bill.Text = grv_bill.RowCount - 2
            End If
            lbl_ten_hang.Text = grv_bill.Rows(CInt(lbl_row_bill.Text)).Cells(2).Value.ToString
            tong_bill()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Compares cell 1 (ms) of every bill line with cell 0 of the chosen grv_hang row and adds 1 to
    ''' the quantity of each match, recomputing the amount as price × quantity. For example, price
    ''' 25000 and quantity 2 become quantity 3 and "75,000". The loop stops at Count - 2, so the
    ''' trailing row is skipped. Results reach callers through bolen_added and lbl_row_bill.
    ''' </summary>
    Function check_added_bill() As Boolean
        bolen_added = False
        If grv_bill.Rows.Count > 1 Then
            For i = 0 To grv_bill.Rows.Count - 2 Step 1
                If grv_bill.Rows(i).Cells(1).Value = grv_hang.Rows(lbl_row_hang.Text).Cells(0).Value Then

                    ' Cells are read through ToString and converted back, so both raw numbers and
                    ' grouped text left by earlier edits are accepted.
                    sothuc1 = Format(grv_bill.Rows(i).Cells(4).Value.ToString, "")
                    sothuc2 = Format(grv_bill.Rows(i).Cells(5).Value.ToString, "")
                    sothuc2 += 1
                    tong1 = sothuc2 * sothuc1
                    grv_bill.Rows(i).Cells(5).Value = sothuc2
                    lbl_row_bill.Text = i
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
    ''' Lets through only backspace (code 8), digits and commas; text pasted into the box does not
    ''' pass through KeyPress.
    ''' </summary>
    Private Sub tx_sl_them_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_sl_them.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ","c Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the clicked line's index in lbl_row_bill; the quantity and remove buttons act on that
    ''' index.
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
    ''' Adds tx_sl_them to the selected line's quantity and recomputes the amount: price 25000,
    ''' quantity 2, adding 3 gives 5 and 125000. The amount is stored ungrouped here, unlike
    ''' add_to_bill and bt_dat_sl.
    ''' </summary>
    Private Sub bt_them_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_them_sl.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = Format(grv_bill.Rows(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows(lbl_row_bill.Text).Cells(5).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 + sothuc3
                tong2 = sothuc1 * tong1
                grv_bill.Rows(lbl_row_bill.Text).Cells(5).Value = tong1
                grv_bill.Rows(lbl_row_bill.Text).Cells(6).Value = tong2
                tong_bill()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Subtracts tx_sl_them with no lower bound: quantity 2 minus 3 gives −1 and an amount of
    ''' −25000 at price 25000. creat_bill would then add −1 to stock.
    ''' </summary>
    Private Sub bt_giam_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_giam_sl.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = Format(grv_bill.Rows(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows(lbl_row_bill.Text).Cells(5).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 - sothuc3
                tong2 = sothuc1 * tong1
                grv_bill.Rows(lbl_row_bill.Text).Cells(5).Value = tong1
                grv_bill.Rows(lbl_row_bill.Text).Cells(6).Value = tong2
                tong_bill()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected line, renumbers the rest from 1 and selects the last real line. When
    ''' the final line goes, lbl_row_bill keeps its old value and tong_bill writes 0 into the
    ''' trailing row. Removing the trailing row itself throws inside DataGridView, and the error is
    ''' swallowed.
    ''' </summary>
    Private Sub bt_remove_mon_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_mon_bill.Click
        If bolen_creat_bill = False Then
            Try
                grv_bill.Rows.RemoveAt(lbl_row_bill.Text)

                If grv_bill.Rows.Count > 1 Then
                    For i = 0 To grv_bill.Rows.Count - 2 Step 1
                        grv_bill.Rows(i).Cells(0).Value = i + 1
                    Next
                    lbl_row_bill.Text = grv_bill.Rows.Count - 2
                    lbl_ten_hang.Text = grv_bill.Rows(grv_bill.Rows.Count - 2).Cells(2).Value.ToString
                End If

                tong_bill()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one line besides the trailing row. On success the form locks and enables
    ''' change, delete and print. On failure those three are disabled, and bt_creat_bill stays
    ''' enabled for another attempt.
    ''' </summary>
    Private Sub bt_creat_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_creat_bill.Click
        If MsgBox("Bạn muốn nhập list hàng này vào kho?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If grv_bill.Rows.Count < 2 Then
                MessageBox.Show("Chưa có hàng nào!")
                Exit Sub
            End If
            If creat_bill() Then
                bolen_creat_bill = True
                bt_creat_bill.Enabled = False
                bt_change_bill.Enabled = True
                bt_remove_bill.Enabled = True
                bt_print_xuat_kho.Enabled = True
                QL_ban_hang.ti_load_nhapkho.Start()
            Else
                bolen_creat_bill = False
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_xuat_kho.Enabled = False
                Exit Sub
            End If

        End If
    End Sub
    ''' <summary>
    ''' Writes the nhap header, then one nhap_detail row per item, then the stock changes, all on
    ''' one connection and in one transaction. Only a True return commits; closing the connection
    ''' rolls back every other end. An exception is shown, and paths that end without Return yield
    ''' False.
    ''' </summary>
    Function creat_bill() As Boolean
        ' The header total is read from the trailing row where tong_bill left it, so tong_bill
        ' must have run after the last edit.
        tong1 = Format(grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value, "")

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Insert into nhap (ms_khach,ms_vip,name_khach,"
            sqlStr &= "tongtien,sdt_khach,trangthai,batdau,ketthuc,ms_nv,ms_company,ms_chuoi,nv) "
            ' Concatenating the number 0 writes ms_khach as N'0', and ms_vip is an empty string.
            ' trangthai below is also N'0', and the follow-up select depends on that.
            sqlStr &= "Values(N'" & 0 & "',N'',"
            sqlStr &= "@name_khach,"
            sqlStr &= "@tongtien,"
            sqlStr &= "@sdt_khach,"
            sqlStr &= "N'" & 0 & "',GetDate(),GetDate(),"

            sqlStr &= "@ms_nv,@ms_company,@ms_chuoi,"

            sqlStr &= "@nv)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@tongtien", CStr(tong1))
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_dt.Text)
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCmd.Parameters.AddWithValue("@nv", Form1.tx_name_login.Text)
            sqlCnn.Open()
            sqlCmd.Transaction = sqlCnn.BeginTransaction()
            Dim lenh As Integer = sqlCmd.ExecuteNonQuery
            If lenh > 0 Then

                ' Finds the new header's ms by taking the highest ms with trangthai '0' in this
                ' ms_chuoi. Inside the open transaction this query sees the row just inserted, so
                ' it relies on newer headers having larger ms values.
                sqlStr = "Select top 1 * from nhap where trangthai = N'0'"

                sqlStr &= " and ms_chuoi=@ms_chuoi"

                sqlStr &= " order by ms desc"

                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                ' SqlClient refuses to run a command on a connection with a pending local
                ' transaction unless the command is enlisted, so the adapter's select gets the
                ' same transaction.
                sqlAdap.SelectCommand.Transaction = sqlCmd.Transaction
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    lbl_ms_bill.Text = dt.Rows(0)("ms").ToString
                    ' Inserts one detail row per bill line; stopping at Count - 2 leaves out the
                    ' trailing row.
                    For i = 0 To grv_bill.Rows.Count - 2 Step 1
                        sqlStr = "Insert into nhap_detail (ms_bill,ms_hang,tenhang,dvt,"
                        sqlStr &= "gia,sl,tien) "
                        sqlStr &= "Values(@ms_bill,@ms_hang,@tenhang,@dvt,@gia,@sl,@tien)"
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                        sqlCmd.Parameters.AddWithValue("@ms_hang", Convert.ToString(grv_bill.Rows(i).Cells(1).Value))
                        sqlCmd.Parameters.AddWithValue("@tenhang", grv_bill.Rows(i).Cells(2).Value.ToString)
                        sqlCmd.Parameters.AddWithValue("@dvt", grv_bill.Rows(i).Cells(3).Value.ToString)

                        ' Price and amount are converted to Double and sent as plain strings, so
                        ' grouped display text such as "25,000" is stored as 25000.
                        sothuc2 = Format(grv_bill.Rows(i).Cells(4).Value, "")
                        'giá nhập
                        sqlCmd.Parameters.AddWithValue("@gia", CStr(sothuc2))
                        sqlCmd.Parameters.AddWithValue("@sl", Convert.ToString(grv_bill.Rows(i).Cells(5).Value))
                        sothuc1 = Format(grv_bill.Rows(i).Cells(6).Value, "")
                        sqlCmd.Parameters.AddWithValue("@tien", CStr(sothuc1))
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        ' lenh is overwritten on every pass, so the check below sees only the last
                        ' detail insert.
                        lenh = sqlCmd.ExecuteNonQuery

                    Next
                    If lenh > 0 Then
                        For i = 0 To grv_bill.Rows.Count - 2 Step 1
                            ' Stock rises by the quantity in cell 5; the routing on cell 7 matches
                            ' remove_bill, which applies the same figures in reverse.
                            tong1 = Format(grv_bill.Rows(i).Cells(5).Value, "")
                            If grv_bill.Rows(i).Cells(7).Value.ToString <> "0" Then
                                sothuc2 = Format(grv_bill.Rows(i).Cells(8).Value, "")
                                ' For ingredients, soluong rises by the quantity minus the cell 8
                                ' percentage, while soluongnhap rises by the full quantity:
                                ' quantity 10 with cell 8 = 5 adds 9.5 and 10.
                                tong2 = tong1 - tong1 * sothuc2 / 100
                                sqlStr = "Update nguyenlieu set soluong = soluong + (@soluong),"
                                sqlStr &= "soluongnhap = soluongnhap + (@soluongnhap) where ms=@ms"
                                sqlCmd.CommandText = sqlStr
                                sqlCmd.CommandType = CommandType.Text
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@soluong", tong2)
                                sqlCmd.Parameters.AddWithValue("@soluongnhap", tong1)
                                sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(i).Cells(1).Value))
                                lenh = sqlCmd.ExecuteNonQuery
                            Else
                                ' Goods raise hang.soluong by the full quantity; no percentage
                                ' applies.
                                sqlStr = "Update hang set soluong = soluong + @soluong where ms=@ms"
                                sqlCmd.CommandText = sqlStr
                                sqlCmd.CommandType = CommandType.Text
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@soluong", tong1)
                                sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(i).Cells(1).Value))
                                lenh = sqlCmd.ExecuteNonQuery
                            End If
                        Next
                        ' As with the inserts, only the row count of the last update decides
                        ' whether the transaction commits.
                        If lenh > 0 Then
                            sqlCmd.Transaction.Commit()
                            Return True
                        Else
                            Return False
                        End If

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
    ''' After a successful delete the form unlocks so the same lines can be edited and saved again,
    ''' and grv_hang is reloaded with the current query so its figures show the reversal.
    ''' </summary>
    Private Sub bt_remove_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_bill.Click
        If MsgBox("Bạn muốn hủy phiếu nhập hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_bill() Then
                MessageBox.Show("Hủy thành công!")
                bolen_creat_bill = False
                bt_creat_bill.Enabled = True
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_xuat_kho.Enabled = False
                If cb_kind_nl.SelectedIndex = 0 Then Load_nl() Else Load_hang()
                QL_ban_hang.ti_load_nhapkho.Start()
            Else
                MessageBox.Show("Hủy phiếu nhập hàng thất bại!")
            End If

        End If

    End Sub
    ''' <summary>
    ''' Deletes the header named by lbl_ms_bill, then its details, then takes each grv_bill line's
    ''' quantity back out of stock with creat_bill's arithmetic. For example, quantity 10 with cell
    ''' 8 = 5 removes 9.5 from nguyenlieu.soluong and 10 from soluongnhap. Quantities come from the
    ''' grid, not from the deleted rows, so grv_bill must still hold the receipt's lines.
    ''' </summary>
    Function remove_bill() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Delete from nhap "
            sqlStr &= "where ms=@ms"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_bill.Text)
            ' No transaction is opened, so each statement commits as it runs; a False return after
            ' the header delete leaves the earlier deletes in place. Exceptions are swallowed
            ' without a message, and the function then ends without Return, giving False.
            sqlCnn.Open()
            Dim lenh As Integer = sqlCmd.ExecuteNonQuery
            If lenh > 0 Then

                sqlStr = "Delete from nhap_detail where ms_bill=@ms_bill"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_bill", lbl_ms_bill.Text)
                lenh = sqlCmd.ExecuteNonQuery

                If lenh > 0 Then
                    ' For a receipt opened by Load_xem_nhapkho, cells 7 and 8 here are the values
                    ' copied from grv_hang at load time.
                    For i = 0 To grv_bill.Rows.Count - 2 Step 1
                        tong1 = Format(grv_bill.Rows(i).Cells(5).Value, "")
                        ' The table is picked from cell 7 (CT), as creat_bill does: an ingredient
                        ' row holds an empty CT and goes to nguyenlieu; a menu item's "0" goes to
                        ' hang.
                        If grv_bill.Rows(i).Cells(7).Value.ToString <> "0" Then
                            sothuc2 = Format(grv_bill.Rows(i).Cells(8).Value, "")
                            tong2 = tong1 - tong1 * sothuc2 / 100
                            sqlStr = "Update nguyenlieu set soluong = soluong - (@soluong),"
                            sqlStr &= "soluongnhap = soluongnhap - (@soluongnhap) where ms=@ms"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@soluong", tong2)
                            sqlCmd.Parameters.AddWithValue("@soluongnhap", tong1)
                            sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(i).Cells(1).Value))
                            lenh = sqlCmd.ExecuteNonQuery
                        Else
                            sqlStr = "Update hang set soluong = soluong - @soluong where ms=@ms"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@soluong", tong1)
                            sqlCmd.Parameters.AddWithValue("@ms", Convert.ToString(grv_bill.Rows(i).Cells(1).Value))
                            lenh = sqlCmd.ExecuteNonQuery
                        End If
                    Next
                    ' Only the row count of the last stock update decides the result.
                    If lenh > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                Else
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
    ''' Uses the shifted layout only when Form1.tx_pr_paper is "1" and tx_pr_machine is "2"; every
    ''' other combination prints through print_now. Top and left margins are set to 5 hundredths of
    ''' an inch first.
    ''' </summary>
    Private Sub bt_print_xuat_kho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_print_xuat_kho.Click
        Dim pagesetup As New System.Drawing.Printing.PageSettings
        pagesetup.Margins.Top = 5
        pagesetup.Margins.Left = 5
        If Form1.tx_pr_paper.Text = "1" And Form1.tx_pr_machine.Text = "2" Then
            print_now_center.DefaultPageSettings = pagesetup
            print_now_center.Print()
        Else
            print_now.DefaultPageSettings = pagesetup
            print_now.Print()
        End If

    End Sub
    ''' <summary>
    ''' Shows pr_nhap_kho and copies the displayed text (FormattedValue) of cells 0–6 of every real
    ''' line into its grid. That grid's last row is then labelled "Tổng cộng" in bold, with the
    ''' total from grv_bill's trailing row. Finally this form and QL_ban_hang are minimized.
    ''' </summary>
    Private Sub tamtamtam()
        pr_nhap_kho.Show()
        pr_nhap_kho.grv_bill.Rows.Clear()
        For i = 0 To grv_bill.Rows.Count - 2 Step 1
            pr_nhap_kho.grv_bill.Rows.Add()
            For y = 0 To 6 Step 1
                pr_nhap_kho.grv_bill.Rows(i).Cells(y).Value = grv_bill.Rows(i).Cells(y).FormattedValue
            Next
        Next
        pr_nhap_kho.grv_bill.Rows(pr_nhap_kho.grv_bill.Rows.Count - 1).Cells(2).Style.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        pr_nhap_kho.grv_bill.Rows(pr_nhap_kho.grv_bill.Rows.Count - 1).Cells(6).Style.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        ' The index comes from grv_bill's count, which equals pr_nhap_kho's last index because
        ' exactly one row was added there per real line.
        pr_nhap_kho.grv_bill.Rows(grv_bill.Rows.Count - 1).Height = 30
        pr_nhap_kho.grv_bill.Rows(pr_nhap_kho.grv_bill.Rows.Count - 1).Cells(2).Value = "Tổng cộng"

        pr_nhap_kho.grv_bill.Rows(pr_nhap_kho.grv_bill.Rows.Count - 1).Cells(6).Value = grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value
        Me.WindowState = FormWindowState.Minimized
        QL_ban_hang.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Sums cell 6 of every row with a non-empty name, which excludes the trailing row holding the
    ''' previous total, and writes the sum back into that row. For example, "25,000" and 125000 give
    ''' 150000, shown as "150,000"; sums up to 999 are stored as plain numbers.
    ''' </summary>
    Private Sub tong_bill()
        tong1 = 0
        For i = 0 To grv_bill.Rows.Count - 1 Step 1
            If grv_bill.Rows(i).Cells(2).FormattedValue <> "" Then
                sothuc1 = Format(grv_bill.Rows(i).Cells(6).Value, "")
                tong1 += sothuc1
            End If

        Next
        If tong1 > 999 Then
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value = Format(tong1, "#,#")
        Else
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(6).Value = tong1
        End If
    End Sub

    Private Sub tx_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_code.Click

    End Sub

    ''' <summary>
    ''' From the first time the barcode box gets focus, Enter on the form triggers bt_search_code;
    ''' nothing here resets AcceptButton afterwards.
    ''' </summary>
    Private Sub tx_code_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx_code.GotFocus
        AcceptButton = bt_search_code
    End Sub

    ''' <summary>
    ''' The search runs and clears tx_code before the lock is checked, so a scan on a locked receipt
    ''' is consumed and only the warning appears.
    ''' </summary>
    Private Sub bt_search_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_search_code.Click
        Search_code_add()
        If bolen_search_code Then
            If bolen_creat_bill Then
                MessageBox.Show("Lô hàng đã nhập xong hãy hủy để làm lại!")
                Exit Sub
            End If
            Dim row As Integer = lbl_row_hang.Text
            Try
                If grv_hang.Rows(row).Cells(0).Value.ToString <> "" Then
                    lbl_ms_hang.Text = grv_hang.Rows(row).Cells(0).Value.ToString
                    add_to_bill()
                End If
            Catch ex As Exception

            End Try

        Else
            MessageBox.Show("Hàng này không thấy Nhóm cần tìm!")
        End If
    End Sub

    ''' <summary>
    ''' Compares cell 6 (the code column) of every grv_hang row with tx_code's text; the last
    ''' matching row wins, and its index goes to lbl_row_hang. Only items currently listed can be
    ''' found, so a code outside the selected group or kind reports as not found. tx_code is cleared
    ''' only when the grid has rows.
    ''' </summary>
    Function Search_code_add() As Boolean
        bolen_search_code = False
        If grv_hang.Rows.Count > 0 Then
            For i = 0 To grv_hang.Rows.Count - 1 Step 1
                If Convert.ToString(grv_hang.Rows(i).Cells(6).Value) = tx_code.Text Then
                    bolen_search_code = True
                    lbl_row_hang.Text = i
                End If
            Next
            tx_code.Clear()
        End If
    End Function
    ''' <summary>
    ''' Sets the selected line's quantity to tx_sl_them exactly: price 25000 with 4 gives 100000,
    ''' stored as "100,000". Cell 6 is written raw first and then replaced with the formatted value.
    ''' </summary>
    Private Sub bt_dat_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dat_sl.Click
        If bolen_creat_bill = False Then
            If tx_sl_them.Text <> "" Then
                Try
                    sothuc1 = Format(grv_bill.Rows(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                    sothuc3 = Format(tx_sl_them.Text, "")
                    tong1 = sothuc1 * sothuc3
                    grv_bill.Rows(lbl_row_bill.Text).Cells(5).Value = sothuc3
                    grv_bill.Rows(lbl_row_bill.Text).Cells(6).Value = tong1

                    If tong1 > 999 Then
                        grv_bill.Rows(lbl_row_bill.Text).Cells(6).Value = Format(tong1, "#,#")
                    Else
                        grv_bill.Rows(lbl_row_bill.Text).Cells(6).Value = tong1
                    End If
                    tong_bill()
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the current grv_hang row to the bill; a row whose ms cell is empty is ignored, and
    ''' errors are swallowed.
    ''' </summary>
    Private Sub grv_hang_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_hang.MouseDoubleClick
        Try
            If bolen_creat_bill Then
                MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
                Exit Sub
            End If
            Dim row As Integer = grv_hang.CurrentRow.Index
            lbl_row_hang.Text = row
            If grv_hang.Rows(row).Cells(0).Value.ToString <> "" Then
                lbl_ms_hang.Text = grv_hang.Rows(row).Cells(0).Value.ToString
                add_to_bill()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Ingredient counterpart of Load_hang, filling rows the same way. Cell 3 takes giamv and cell
    ''' 4 soluongnhap. Cell 7 is left blank, and cell 8 takes huhao, which creat_bill and
    ''' remove_bill use as a percentage off soluong.
    ''' </summary>
    Private Sub Load_nl()
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStrhang, sqlCnn)
        For Each p As KeyValuePair(Of String, Object) In sqlParamhang
            sqlAdap.SelectCommand.Parameters.AddWithValue(p.Key, p.Value)
        Next

        grv_hang.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1 Step 1

                    If i <> dt.Rows.Count - 1 Then
                        grv_hang.Rows.Add()
                    End If
                    grv_hang.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    grv_hang.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    grv_hang.Rows(i).Cells(2).Value = dt.Rows(i)("dvt")
                    grv_hang.Rows(i).Cells(3).Value = dt.Rows(i)("giamv")
                    grv_hang.Rows(i).Cells(4).Value = dt.Rows(i)("soluongnhap")
                    grv_hang.Rows(i).Cells(5).Value = dt.Rows(i)("code_hang")
                    grv_hang.Rows(i).Cells(6).Value = dt.Rows(i)("code")
                    grv_hang.Rows(i).Cells(7).Value = ""
                    grv_hang.Rows(i).Cells(8).Value = dt.Rows(i)("huhao")
                Next
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Ingredient-group counterpart of Load_nhom_menu, reading nhomnl. Rebinding fires the group
    ''' change handler, which, with cb_kind_nl at index 0, reloads grv_hang through Load_nl.
    ''' </summary>
    Private Sub Load_nhom_nl()
        sqlStr = "Select * from nhomnl where ms_company=@ms_company"

        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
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
    ''' Switching the kind rebinds the group list from the matching table, and that rebinding in
    ''' turn reloads grv_hang.
    ''' </summary>
    Private Sub cb_kind_nl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_kind_nl.SelectedIndexChanged
        If cb_kind_nl.SelectedIndex = 0 Then
            Load_nhom_nl()
        Else
            Load_nhom_menu()
        End If
    End Sub
    ''' <summary>
    ''' Reads ton from the thuchi row with the highest ms for this company and ms_chuoi. With no
    ''' row, or on error, ton keeps its previous value, which is 0 until something sets it.
    ''' </summary>
    Private Sub load_ton()
        sqlStr = "Select top 1 ton from thuchi where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi order by ms desc"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ton = Format(dt.Rows(0)("ton").ToString, "")
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one thuchi expense row for the receipt total: chi_sl 1, chi_gia and chi_thanhtien
    ''' equal to the total, thu columns 0 and kind N'1'. ton is stored as the balance after
    ''' subtracting the total: ton 1000000 with a total of "150,000" stores 850000. ton should hold
    ''' the current balance from load_ton first.
    ''' </summary>
    Function add_phieu() As Boolean
        Dim tien_chi As Double = 1
        Dim nhom As String = "Chi tiền nhập kho hàng và nguyên liệu"

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            Dim tien As Double
            tien = Format(grv_bill.Rows(grv_bill.RowCount - 1).Cells(6).Value, "")
            Dim tien_ton As Double
            tien_ton = tien
            ' ton is lowered before the insert runs and is not restored if the insert fails, so
            ' every call subtracts from the field again.
            ton -= tien_ton
            sqlCnn.Open()
            sqlStr = "Insert into thuchi (ms_khach,name_khach,diachi_khach,sdt_khach,"
            sqlStr &= "diengiai,thu_sl,thu_gia,thu_thanhtien,chi_sl,chi_gia,chi_thanhtien,"
            sqlStr &= "ton,thoigian,nhanvien,ms_nv,kind,ms_company,ms_chuoi)"
            sqlStr &= "Values (N'" & 0 & "',@name_khach,"
            sqlStr &= "@diachi_khach,"
            sqlStr &= "@sdt_khach,"
            sqlStr &= "@diengiai,"
            sqlStr &= "N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',"
            sqlStr &= "@chi_sl,"
            sqlStr &= "@chi_gia,@chi_thanhtien,"
            sqlStr &= "@ton,getdate(),"
            sqlStr &= "@nhanvien,"
            sqlStr &= "@ms_nv,"
            sqlStr &= "N'" & 1 & "',@ms_company,@ms_chuoi)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@diachi_khach", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@sdt_khach", tx_dt.Text)
            sqlCmd.Parameters.AddWithValue("@diengiai", nhom)
            sqlCmd.Parameters.AddWithValue("@chi_sl", CStr(tien_chi))
            sqlCmd.Parameters.AddWithValue("@chi_gia", CStr(tien))
            sqlCmd.Parameters.AddWithValue("@chi_thanhtien", CStr(tien_ton))
            sqlCmd.Parameters.AddWithValue("@ton", CStr(ton))
            sqlCmd.Parameters.AddWithValue("@nhanvien", Form1.tx_name_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            Dim lenh As Integer = sqlCmd.ExecuteNonQuery
            If lenh > 0 Then
                Return True
            Else
                Return False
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
    ''' Two print documents sharing one layout; bt_print_xuat_kho_Click chooses which one prints.
    ''' </summary>
    Private WithEvents print_now As New PrintDocument
    Private WithEvents print_now_center As New PrintDocument
    ''' <summary>
    ''' Draws the receipt on one page at fixed coordinates: the logo and Form1's company labels, the
    ''' title, and the supplier block when tx_name has more than one character. Below that come a
    ''' table spanning x 15 to 535, the date and two signature captions. HasMorePages is never set,
    ''' so a bill taller than the page is not continued.
    ''' </summary>
    Private Sub print_now_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now.PrintPage
        Dim font_Ten_cty As New Font("Arial", 12)
        Dim font_tenhang As New Font("Arial", 12, FontStyle.Bold)
        Dim font As New Font("Arial", 13, FontStyle.Bold)
        Dim font13 As New Font("Arial", 12, FontStyle.Bold)
        Dim fontTitle As New Font("Arial", 15, FontStyle.Bold)
        Dim fontNgay As New Font("Arial", 12, FontStyle.Italic)

        Dim start_y As Integer = 15
        Dim start_mon As Integer = 50
        Dim start_sl As Integer = 250
        Dim start_gia As Integer = 310
        Dim start_tien As Integer = 390
        Dim start_ttien As Integer = 450

        Dim localTop As Integer = 5
        Dim ytop As Integer = 0

        Dim format_string As New StringFormat
        format_string.Alignment = StringAlignment.Center

        ' The logo is drawn only when Form1.PictureBox1.ImageLocation names an existing file.
        If My.Computer.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) Then
            Dim myimage As Image
            myimage = Bitmap.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(myimage, 20, 20, 90, 90)

        End If
        e.Graphics.DrawString(Form1.lbl_name1.Text, font, Brushes.Black, 130, localTop)
        localTop += 25
        e.Graphics.DrawString(Form1.lbl_name2.Text, font, Brushes.Black, 130, localTop)
        localTop += 25
        e.Graphics.DrawString(Form1.lbl_mst.Text, font_Ten_cty, Brushes.Black, 130, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_bank.Text, font_Ten_cty, Brushes.Black, 130, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_diachi.Text, font_Ten_cty, Brushes.Black, 130, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_hotline.Text, font_Ten_cty, Brushes.Black, 130, localTop)
        localTop += 60
        e.Graphics.DrawString("PHIẾU NHẬP KHO", fontTitle, Brushes.Black, 160, localTop)
        localTop += 30
        ' Each supplier field prints only with more than one character; the phone line moves down
        ' 25 only when it prints.
        If tx_name.TextLength > 1 Then
            e.Graphics.DrawString("Đơn vị bán:", font_Ten_cty, Brushes.Black, start_y, localTop)
            e.Graphics.DrawString(tx_name.Text, font_tenhang, Brushes.Black, 100, localTop)
            If tx_diachi.TextLength > 1 Then
                e.Graphics.DrawString("Địa chỉ:", font_Ten_cty, Brushes.Black, start_sl, localTop)
                e.Graphics.DrawString(tx_diachi.Text, font_tenhang, Brushes.Black, start_gia, localTop)
            End If
            If tx_dt.TextLength > 1 Then
                localTop += 25
                e.Graphics.DrawString("Điện thoại:", font_Ten_cty, Brushes.Black, start_y, localTop)
                e.Graphics.DrawString(tx_dt.Text, font_tenhang, Brushes.Black, 100, localTop)
            End If
            localTop += 30
        End If
        e.Graphics.DrawString("STT", font_tenhang, Brushes.Black, start_y, localTop)
        e.Graphics.DrawString("Tên hàng hóa", font_tenhang, Brushes.Black, start_mon, localTop)
        e.Graphics.DrawString("ĐVT", font_tenhang, Brushes.Black, start_sl, localTop)
        e.Graphics.DrawString("Giá", font, Brushes.Black, start_gia, localTop)
        e.Graphics.DrawString("SL", font, Brushes.Black, start_tien, localTop)
        e.Graphics.DrawString("T.Tiền", font, Brushes.Black, start_ttien, localTop)
        localTop += 20

        Dim pen As New Pen(Color.Black, 1)

        Dim x1 As New Point(start_y, localTop)
        Dim x2 As New Point(535, localTop)

        e.Graphics.DrawLine(pen, x1, x2)
        ytop = localTop
        localTop += 5

        Dim pen1 As New Pen(Color.Black, 1)
        ' Every row but the last prints as a bill line, with a divider above each line except the
        ' first. The last row is grv_bill's trailing row and prints as the total: its name cut to
        ' 13 characters and cell 6 at x 410, followed by the bottom rule and both vertical borders
        ' from ytop.
        For i = 0 To grv_bill.RowCount - 1 Step 1
            If i <> grv_bill.RowCount - 1 Then
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(0).Value, font_Ten_cty, Brushes.Black, start_y, localTop)
                ' Names are cut to 29 characters; the next column starts at x 250.
                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(2).Value, 1, 29), font_Ten_cty, Brushes.Black, start_mon, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(3).Value, font_Ten_cty, Brushes.Black, start_sl, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(4).Value, font_Ten_cty, Brushes.Black, start_gia, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(5).Value, font_Ten_cty, Brushes.Black, start_tien, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font_Ten_cty, Brushes.Black, start_ttien, localTop)
                If i <> 0 Then
                    Dim x3 As New Point(start_y, localTop)
                    Dim x4 As New Point(535, localTop)
                    e.Graphics.DrawLine(pen1, x3, x4)
                End If
                localTop += 20
            Else
                Dim x5 As New Point(start_y, localTop + 3)
                Dim x6 As New Point(535, localTop + 3)
                e.Graphics.DrawLine(pen, x5, x6)
                localTop += 5

                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(2).Value, 1, 13), font13, Brushes.Black, start_y, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font13, Brushes.Black, 410, localTop)
                localTop += 25
                Dim x7 As New Point(start_y, localTop)
                Dim x8 As New Point(535, localTop)
                e.Graphics.DrawLine(pen1, x7, x8)

                Dim x9 As New Point(start_y, ytop)
                Dim x10 As New Point(start_y, localTop)
                e.Graphics.DrawLine(pen, x9, x10)

                Dim x11 As New Point(535, ytop)
                Dim x12 As New Point(535, localTop)
                e.Graphics.DrawLine(pen, x11, x12)
            End If

        Next

        localTop += 25
        ' The date is built from Now in day, month, year order.
        e.Graphics.DrawString("Ngày " & Now.Day & " tháng " & Now.Month & " năm " & Now.Year, fontNgay, Brushes.Black, start_sl + 20, localTop)
        localTop += 25
        e.Graphics.DrawString("Người bán", font_Ten_cty, Brushes.Black, start_mon, localTop)
        e.Graphics.DrawString("Người lập phiếu", font_Ten_cty, Brushes.Black, start_gia, localTop)
        localTop += 79
        e.Graphics.DrawString("..............................", font_Ten_cty, Brushes.Black, start_mon, localTop)

        e.Graphics.DrawString("..............................", font_Ten_cty, Brushes.Black, start_gia, localTop)
        localTop += 50

        Dim x17 As New Point(start_y, localTop)
        Dim x18 As New Point(535, localTop)

        e.Graphics.DrawLine(pen1, x17, x18)
    End Sub
    ''' <summary>
    ''' Same layout as print_now_PrintPage, with every x shifted right by phay = 120, so the table
    ''' spans 135 to 655 and the total sits at 530.
    ''' </summary>
    Private Sub print_now_center_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_center.PrintPage

        Dim font_Ten_cty As New Font("Arial", 12)
        Dim font_tenhang As New Font("Arial", 12, FontStyle.Bold)
        Dim font As New Font("Arial", 13, FontStyle.Bold)
        Dim font13 As New Font("Arial", 12, FontStyle.Bold)
        Dim fontTitle As New Font("Arial", 15, FontStyle.Bold)
        Dim fontNgay As New Font("Arial", 12, FontStyle.Italic)
        Dim phay As Integer
        phay = 120

        Dim start_y As Integer = 15 + phay
        Dim start_mon As Integer = 50 + phay
        Dim start_sl As Integer = 250 + phay
        Dim start_gia As Integer = 310 + phay
        Dim start_tien As Integer = 390 + phay
        Dim start_ttien As Integer = 450 + phay

        Dim localTop As Integer = 5
        Dim ytop As Integer = 0

        Dim format_string As New StringFormat
        format_string.Alignment = StringAlignment.Center

        If My.Computer.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) Then
            Dim myimage As Image
            myimage = Bitmap.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(myimage, 20 + phay, 20, 90, 90)

        End If
        e.Graphics.DrawString(Form1.lbl_name1.Text, font, Brushes.Black, 130 + phay, localTop)
        localTop += 25
        e.Graphics.DrawString(Form1.lbl_name2.Text, font, Brushes.Black, 130 + phay, localTop)
        localTop += 25
        e.Graphics.DrawString(Form1.lbl_mst.Text, font_Ten_cty, Brushes.Black, 130 + phay, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_bank.Text, font_Ten_cty, Brushes.Black, 130 + phay, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_diachi.Text, font_Ten_cty, Brushes.Black, 130 + phay, localTop)
        localTop += 20
        e.Graphics.DrawString(Form1.lbl_hotline.Text, font_Ten_cty, Brushes.Black, 130 + phay, localTop)
        localTop += 60
        e.Graphics.DrawString("PHIẾU NHẬP KHO", fontTitle, Brushes.Black, 160 + phay, localTop)
        localTop += 30
        If tx_name.TextLength > 1 Then
            e.Graphics.DrawString("Đơn vị bán:", font_Ten_cty, Brushes.Black, start_y, localTop)
            e.Graphics.DrawString(tx_name.Text, font_tenhang, Brushes.Black, 100 + phay, localTop)
            If tx_diachi.TextLength > 1 Then
                e.Graphics.DrawString("Địa chỉ:", font_Ten_cty, Brushes.Black, 250 + phay, localTop)
                e.Graphics.DrawString(tx_diachi.Text, font_tenhang, Brushes.Black, 310 + phay, localTop)
            End If
            If tx_dt.TextLength > 1 Then
                localTop += 25
                e.Graphics.DrawString("Điện thoại:", font_Ten_cty, Brushes.Black, start_y, localTop)
                e.Graphics.DrawString(tx_dt.Text, font_tenhang, Brushes.Black, 100 + phay, localTop)
            End If
            localTop += 30
        End If

        e.Graphics.DrawString("STT", font_tenhang, Brushes.Black, start_y, localTop)
        e.Graphics.DrawString("Tên hàng hóa", font_tenhang, Brushes.Black, start_mon, localTop)
        e.Graphics.DrawString("ĐVT", font_tenhang, Brushes.Black, start_sl, localTop)
        e.Graphics.DrawString("Giá", font, Brushes.Black, start_gia, localTop)
        e.Graphics.DrawString("SL", font, Brushes.Black, start_tien, localTop)
        e.Graphics.DrawString("T.Tiền", font, Brushes.Black, start_ttien, localTop)
        localTop += 20
        Dim pen As New Pen(Color.Black, 1)

        Dim x1 As New Point(15 + phay, localTop)
        Dim x2 As New Point(535 + phay, localTop)

        e.Graphics.DrawLine(pen, x1, x2)
        ytop = localTop
        localTop += 5

        Dim pen1 As New Pen(Color.Black, 1)
        For i = 0 To grv_bill.RowCount - 1 Step 1
            If i <> grv_bill.RowCount - 1 Then
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(0).Value, font_Ten_cty, Brushes.Black, start_y, localTop)
                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(2).Value, 1, 29), font_Ten_cty, Brushes.Black, start_mon, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(3).Value, font_Ten_cty, Brushes.Black, start_sl, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(4).Value, font_Ten_cty, Brushes.Black, start_gia, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(5).Value, font_Ten_cty, Brushes.Black, start_tien, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font_Ten_cty, Brushes.Black, start_ttien, localTop)
                If i <> 0 Then
                    Dim x3 As New Point(15 + phay, localTop)
                    Dim x4 As New Point(535 + phay, localTop)
                    e.Graphics.DrawLine(pen1, x3, x4)
                End If
                localTop += 20
            Else
                Dim x5 As New Point(15 + phay, localTop + 3)
                Dim x6 As New Point(535 + phay, localTop + 3)
                e.Graphics.DrawLine(pen, x5, x6)
                localTop += 5

                e.Graphics.DrawString(Mid(grv_bill.Rows(i).Cells(2).Value, 1, 13), font13, Brushes.Black, start_y, localTop)
                e.Graphics.DrawString(grv_bill.Rows(i).Cells(6).Value, font13, Brushes.Black, 410 + phay, localTop)
                localTop += 25
                Dim x7 As New Point(15 + phay, localTop)
                Dim x8 As New Point(535 + phay, localTop)
                e.Graphics.DrawLine(pen1, x7, x8)

                Dim x9 As New Point(15 + phay, ytop)
                Dim x10 As New Point(15 + phay, localTop)
                e.Graphics.DrawLine(pen, x9, x10)

                Dim x11 As New Point(535 + phay, ytop)
                Dim x12 As New Point(535 + phay, localTop)
                e.Graphics.DrawLine(pen, x11, x12)
            End If

        Next

        localTop += 25
        e.Graphics.DrawString("Ngày " & Now.Day & " tháng " & Now.Month & " năm " & Now.Year, fontNgay, Brushes.Black, start_sl + 20, localTop)
        localTop += 25
        e.Graphics.DrawString("Người bán", font_Ten_cty, Brushes.Black, start_mon, localTop)
        e.Graphics.DrawString("Người lập phiếu", font_Ten_cty, Brushes.Black, start_gia, localTop)
        localTop += 79
        e.Graphics.DrawString("..............................", font_Ten_cty, Brushes.Black, start_mon, localTop)

        e.Graphics.DrawString("..............................", font_Ten_cty, Brushes.Black, start_gia, localTop)
        localTop += 50

        Dim x17 As New Point(15 + phay, localTop)
        Dim x18 As New Point(535 + phay, localTop)

        e.Graphics.DrawLine(pen1, x17, x18)
    End Sub
    ''' <summary>
    ''' Opens a saved receipt. grv_bill is filled from nhap_detail with Rows.Add for every record,
    ''' so the trailing row stays last. Cells 7 and 8 are copied from the grv_hang row with the same
    ''' ms. The supplier name and phone are then read from nhap on the same connection, the total is
    ''' computed and the form locks. With no detail rows, only the grid clearing takes effect.
    ''' </summary>
    Private Sub Load_xem_nhapkho()
        sqlStr = "Select * from nhap_detail where ms_bill=@ms_bill"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_bill", QL_ban_hang.lbl_ms_nhapkho.Text)

        grv_bill.Rows.Clear()
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1 Step 1
                    grv_bill.Rows.Add()
                    grv_bill.Rows(i).Cells(0).Value = i + 1
                    grv_bill.Rows(i).Cells(1).Value = dt.Rows(i)("ms_hang")
                    grv_bill.Rows(i).Cells(2).Value = dt.Rows(i)("tenhang")
                    grv_bill.Rows(i).Cells(3).Value = dt.Rows(i)("dvt")
                    grv_bill.Rows(i).Cells(4).Value = dt.Rows(i)("gia")
                    grv_bill.Rows(i).Cells(5).Value = dt.Rows(i)("sl")
                    grv_bill.Rows(i).Cells(6).Value = dt.Rows(i)("tien")
                    ' Lines without a matching ms in grv_hang keep 0 in both cells, which sends
                    ' them down the hang branch when the receipt is deleted; matching depends on
                    ' what grv_hang lists at load time.
                    grv_bill.Rows(i).Cells(7).Value = 0
                    grv_bill.Rows(i).Cells(8).Value = 0
                    For y = 0 To grv_hang.RowCount - 1 Step 1
                        ' If several grv_hang rows share the ms, the last one supplies the cells.
                        If grv_bill.Rows(i).Cells(1).Value = grv_hang.Rows(y).Cells(0).Value Then
                            grv_bill.Rows(i).Cells(7).Value = grv_hang.Rows(y).Cells(7).Value
                            grv_bill.Rows(i).Cells(8).Value = grv_hang.Rows(y).Cells(8).Value
                        End If
                    Next

                Next

                sqlStr = "Select name_khach,sdt_khach from nhap where ms=@ms"
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", QL_ban_hang.lbl_ms_nhapkho.Text)
                dt.Clear()
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ' A NULL name or phone fails the conversion to String and is swallowed, which
                    ' also skips the total and the lock below.
                    tx_name.Text = dt.Rows(0)("name_khach")
                    tx_dt.Text = dt.Rows(0)("sdt_khach")
                End If

                tong_bill()
                ' Locking here stops an opened receipt from being edited, while bt_remove_bill
                ' stays enabled so the receipt can still be deleted.
                bolen_creat_bill = True
                bt_creat_bill.Enabled = False
                bt_change_bill.Enabled = True
                bt_remove_bill.Enabled = True
                bt_print_xuat_kho.Enabled = True
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
