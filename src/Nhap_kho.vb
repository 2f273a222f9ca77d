' Builds a goods-receipt screen: products from the hang table are loaded into grv_hang, filtered
' by group, name or code, and picked rows are copied into grv_bill, whose last row holds the
' running total. Quantity buttons edit the selected bill row, and tong_bill recomputes the total
' after every change. creat_bill saves the bill in one transaction as a nhap header, nhap_detail
' lines and soluong increases on hang, and remove_bill reverses those three steps for the saved
' receipt. Handlers share state through fields and hidden labels: lbl_row_hang, lbl_row_bill and
' lbl_ms_bill hold the picked product row, the selected bill row and the saved receipt id, and
' bolen_creat_bill blocks editing once a receipt is saved.
Imports System.Data.SqlClient
Imports System.Collections.Generic


Public Class Nhap_kho
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Current product query. The group and search handlers rebuild it together with hangParams,
    ''' and Load_hang consumes both, so the dictionary keys must match the placeholders in this
    ''' text.
    ''' </summary>
    Dim sqlStrhang As String = "Select * from hang"
    ''' <summary>
    ''' Parameter values for sqlStrhang, keyed by placeholder name. It is cleared before each
    ''' rebuild so a filter from an earlier query does not carry into the next one.
    ''' </summary>
    Dim hangParams As New Dictionary(Of String, Object)

    Dim sqlCnn As New SqlClient.SqlConnection
    Dim sqlCmd As New SqlClient.SqlCommand
    Dim sqlAdap As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Shared table that creat_bill reuses to read back the new receipt id; Load_hang declares its
    ''' own local table with the same name instead.
    ''' </summary>
    Dim dt As New DataTable
    Dim sqlconec As String
    ''' <summary>
    ''' Set by check_added_bill when the picked product is already on the bill, which tells
    ''' add_to_bill not to add a new row.
    ''' </summary>
    Dim bolen_added As Boolean = False
    Dim sothuc1, sothuc2, sothuc3 As Double
    Dim tong1, tong2 As Double
    ''' <summary>
    ''' True once a receipt has been saved. Every bill-editing handler checks it, so grv_bill keeps
    ''' the exact rows that remove_bill later subtracts from stock.
    ''' </summary>
    Dim bolen_creat_bill As Boolean
    Dim bolen_search_code As Boolean = False

    Private Sub Nhap_kho_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string, and the company, chain and login values used by the queries, are
        ' read from controls on Form1.
        sqlconec = Form1.tx_sql.Text
        lbl_ten_hang.Text = ""
        bolen_creat_bill = False
        ' Groups load before products; the group list's ValueMember supplies the @nhom value used
        ' by later product filters.
        Load_nhom_menu()
        Load_hang()
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub


#Region "Load nhom menu"
    Private Sub Load_nhom_menu()
        Dim da As SqlClient.SqlDataAdapter
        Dim ltd As System.Data.DataSet
        sqlStr = "Select * from nhomhang where ms_company=@ms_company"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)

        da = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        da.SelectCommand.Parameters.Add("@ms_company", SqlDbType.NVarChar).Value = Form1.tx_ms_company.Text
        ltd = New DataSet
        Try
            ' Any failure here is swallowed, which leaves the group box without a data source.
            sqlCnn.Open()
            da.Fill(ltd)
            cb_nhom_set.DataSource = ltd.Tables(0)
            cb_nhom_set.ValueMember = "msnhom"
            cb_nhom_set.DisplayMember = "tennhom"
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            da.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
#End Region


#Region "Load_hang"
    Private Sub Load_hang()
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStrhang, sqlCnn)
        ' Each stored parameter is bound by name; a placeholder with no matching key makes the
        ' fill fail, and that failure is swallowed, leaving the grid empty.
        For Each p As KeyValuePair(Of String, Object) In hangParams
            sqlAdap.SelectCommand.Parameters.AddWithValue(p.Key, p.Value)
        Next
        grv_hang.Rows.Clear()
        Dim dt As DataTable = New DataTable()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Rows are added for every record except the last, so the last record is
                    ' written into the row the grid keeps after Clear. With 3 records, two Add
                    ' calls create rows 0 and 1, and record 2 fills row 2. The column order
                    ' written here is the one add_to_bill and Search_code_add index into.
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
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
#End Region


#Region "Combobox Num changed"
    Private Sub cb_nhom_set_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nhom_set.SelectedValueChanged
        Try
            hangParams.Clear()
            ' The "Tất cả" entry applies no group filter; any other entry filters by the selected
            ' msnhom value.
            If cb_nhom_set.Text = "Tất cả" Then
                sqlStrhang = "Select * from hang where ms_company=@ms_company"
            Else
                sqlStrhang = "Select * from hang where nhom=@nhom and ms_company=@ms_company"
                hangParams("@nhom") = cb_nhom_set.SelectedValue
            End If
            hangParams("@ms_company") = Form1.tx_ms_company.Text
            ' The chain filter is appended after the branch so that both queries get it.
            sqlStrhang = sqlStrhang & " and ms_chuoi=@ms_chuoi"
            hangParams("@ms_chuoi") = Form1.tx_ms_chuoi.Text
            Call Load_hang()
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "bt_tim_Click"
    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        hangParams.Clear()
        ' An empty search box lists all of the company's products, still narrowed by the selected
        ' group unless that group is "Tất cả".
        If tx_tim.Text = "" Then 'nếu textbox tìm không có thông tin
            sqlStrhang = "Select * from hang where ms_company=@ms_company" 'thì load tất cả hàng
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang = sqlStrhang & " and nhom=@nhom"
                hangParams("@nhom") = cb_nhom_set.SelectedValue
            End If
        Else
            ' The search text is passed as a parameter and wrapped in % on the server side, so it
            ' matches names that contain it anywhere.
            sqlStrhang = "Select * from hang where name like N'%' + @ten + N'%' and ms_company=@ms_company"
            hangParams("@ten") = tx_tim.Text
            If cb_nhom_set.Text <> "Tất cả" Then
                sqlStrhang = sqlStrhang & " and nhom=@nhom"
                hangParams("@nhom") = cb_nhom_set.SelectedValue
            End If
        End If
        hangParams("@ms_company") = Form1.tx_ms_company.Text
        sqlStrhang = sqlStrhang & " and ms_chuoi=@ms_chuoi"
        hangParams("@ms_chuoi") = Form1.tx_ms_chuoi.Text
        Call Load_hang()
    End Sub
#End Region


#Region "chọn hàng từ bảng hàng cho vào bảng bill"
    Private Sub grv_hang_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_hang.MouseDoubleClick
        ' Once the receipt is saved the bill is frozen, and picking more products is refused until
        ' the receipt is cancelled.
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
        Else
            Dim row As Integer
            ' The row index is stored as label text because add_to_bill and check_added_bill read
            ' the picked product row from lbl_row_hang.
            row = grv_hang.CurrentRow.Index
            lbl_row_hang.Text = row
            Try
                ' An empty key cell adds nothing, and so does an exception such as a null cell
                ' value, because it is swallowed.
                If grv_hang.Rows.Item(row).Cells(0).Value.ToString <> "" Then
                    lbl_ms_hang.Text = grv_hang.Rows.Item(row).Cells(0).Value.ToString
                    Call add_to_bill()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds the product at lbl_row_hang to grv_bill, or raises its quantity when it is already
    ''' listed. It then selects the affected row and refreshes the total.
    ''' </summary>
    Private Sub add_to_bill()

        Dim j As Integer
        Try
            ' check_added_bill reports through bolen_added rather than through its return value.
            ' When it finds a match it has already updated that row.
            Call check_added_bill()
            If bolen_added Then
            Else
                ' New rows land just above the grid's last row, so the new data row sits at
                ' Rows.Count - 2 and the last row stays free for the total.
                grv_bill.Rows.Add()
                ' Bill columns: 0 is the line number; 1-3 are copied from product columns 0-2; 4
                ' and 5 come from product columns 3 and 4 (gia and giasi); 6 is the quantity,
                ' starting at 1; 7 is the line amount, starting at the price.
                For j = 0 To 7
                    Select Case j
                        Case 0
                            ' The line number equals the data-row count after the add. On an empty
                            ' bill Rows.Count goes from 1 to 2, so the first line gets 1.
                            grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = grv_bill.Rows.Count - 1
                        Case 4
                            ' Format(...,"") turns the cell into text, and the assignment converts
                            ' it back to Double. Values over 999 are stored as "#,#" text, so 1500
                            ' becomes "1,500" under a comma-grouping culture; later reads go
                            ' through the same conversion.
                            sothuc1 = Format(grv_hang.Rows.Item(lbl_row_hang.Text).Cells(j - 1).Value, "")
                            If sothuc1 > 999 Then
                                grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = Format(sothuc1, "#,#")
                            Else
                                grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = sothuc1
                            End If
                        Case 5
                            sothuc2 = Format(grv_hang.Rows.Item(lbl_row_hang.Text).Cells(j - 1).Value, "")
                            If sothuc2 > 999 Then
                                grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = Format(sothuc2, "#,#")
                            Else
                                grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = sothuc2
                            End If
                        Case 6
                            grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = 1
                        Case 7
                            ' The starting amount is the price cell just written, because the
                            ' quantity is 1.
                            grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(4).Value
                        Case Else
                            grv_bill.Rows.Item(grv_bill.Rows.Count - 2).Cells(j).Value = grv_hang.Rows.Item(lbl_row_hang.Text).Cells(j - 1).Value
                    End Select
                Next
            End If
            If Not bolen_added Then
                ' For a new row the selection is the last data row; for an existing product,
                ' check_added_bill has already set lbl_row_bill to the matched index.
                lbl_row_bill.Text = grv_bill.RowCount - 2
            End If
            lbl_ten_hang.Text = grv_bill.Rows.Item(CInt(lbl_row_bill.Text)).Cells(2).Value.ToString
            Call tong_bill()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Searches the bill's data rows for the product key at lbl_row_hang. On a match it adds 1 to
    ''' the quantity, recomputes the amount and selects that row: price 1200 with quantity 2 becomes
    ''' quantity 3 and amount 3600, stored as "3,600". The result is reported only through
    ''' bolen_added.
    ''' </summary>
    Function check_added_bill() As Boolean
        bolen_added = False
        If grv_bill.Rows.Count > 1 Then
            ' The loop stops at Rows.Count - 2, so the total row is never compared.
            For i As Integer = 0 To grv_bill.Rows.Count - 2
                If grv_bill.Rows.Item(i).Cells(1).Value = grv_hang.Rows.Item(lbl_row_hang.Text).Cells(0).Value Then
                    sothuc1 = Format(grv_bill.Rows.Item(i).Cells(4).Value.ToString, "")
                    sothuc2 = Format(grv_bill.Rows.Item(i).Cells(6).Value.ToString, "")
                    sothuc2 = sothuc2 + 1
                    tong1 = sothuc2 * sothuc1
                    grv_bill.Rows.Item(i).Cells(6).Value = sothuc2
                    lbl_row_bill.Text = i
                    If tong1 > 999 Then
                        grv_bill.Rows.Item(i).Cells(7).Value = Format(tong1, "#,#")
                    Else
                        grv_bill.Rows.Item(i).Cells(7).Value = tong1
                    End If
                    bolen_added = True
                    bolen_added = True
                End If
            Next
        End If
    End Function
#End Region


#Region "Sử lý textbox"
    Private Sub tx_sl_them_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_sl_them.KeyPress
        ' Backspace (code 8), digits and commas pass; every other key is dropped.
        If Asc(e.KeyChar) <> 8 Then
            If Char.IsDigit(e.KeyChar) = False And e.KeyChar <> "," Then
                e.Handled = True
            End If
        End If
    End Sub
#End Region


#Region "Chuột click vào grv dòng nào thì lưu tên hàng và số dòng đó"
    ''' <summary>
    ''' Records the clicked bill row so that the quantity buttons and the single-line remove act on
    ''' it.
    ''' </summary>
    Private Sub grv_bill_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_bill.MouseClick
        Try
            Dim row As Integer
            row = grv_bill.CurrentRow.Index
            lbl_row_bill.Text = row

            lbl_ten_hang.Text = grv_bill.Rows.Item(row).Cells(2).Value.ToString
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Adds the typed quantity to the selected bill row and recomputes its amount. For example,
    ''' price 1500, quantity 2 and input 3 give quantity 5 and amount 7500.
    ''' </summary>
    Private Sub bt_them_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_them_sl.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        If tx_sl_them.Text <> "" Then

            Try
                ' lbl_row_bill is used as a row index. If nothing was selected, or the text is not
                ' a number, the exception is swallowed and nothing changes.
                sothuc1 = Format(grv_bill.Rows.Item(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows.Item(lbl_row_bill.Text).Cells(6).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 + sothuc3
                tong2 = sothuc1 * tong1
                ' Amounts written here are plain numbers, unlike the "#,#" text from add_to_bill;
                ' tong_bill reads both forms through the same conversion.
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(6).Value = tong1
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(7).Value = tong2
                Call tong_bill()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Subtracts the typed quantity with no lower bound, so an input larger than the current
    ''' quantity gives a negative quantity and amount.
    ''' </summary>
    Private Sub bt_giam_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_giam_sl.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        If tx_sl_them.Text <> "" Then

            Try
                sothuc1 = Format(grv_bill.Rows.Item(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                sothuc2 = Format(grv_bill.Rows.Item(lbl_row_bill.Text).Cells(6).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc2 - sothuc3
                tong2 = sothuc1 * tong1
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(6).Value = tong1
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(7).Value = tong2

                Call tong_bill()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected bill row and renumbers the remaining lines from 1, so column 0 stays
    ''' consecutive.
    ''' </summary>
    Private Sub bt_remove_mon_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_mon_bill.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        Dim i As Integer
        Try
            grv_bill.Rows.RemoveAt(lbl_row_bill.Text)
            If grv_bill.Rows.Count > 1 Then

                For i = 0 To grv_bill.Rows.Count - 2
                    grv_bill.Rows.Item(i).Cells(0).Value = i + 1
                Next

            End If

            Call tong_bill()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub bt_creat_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_creat_bill.Click
        If MsgBox("Bạn muốn nhập list hàng này vào kho?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            ' A count under 2 means only the total row is present.
            If grv_bill.Rows.Count < 2 Then
                MessageBox.Show("Chưa có hàng nào!")
                Exit Sub
            End If
            ' On success the bill is frozen and the cancel, change and print buttons become
            ' available. Product rows are reloaded because their soluong values changed.
            If creat_bill() Then
                bolen_creat_bill = True
                bt_creat_bill.Enabled = False
                bt_change_bill.Enabled = True
                bt_remove_bill.Enabled = True
                bt_print_xuat_kho.Enabled = True
                Call Load_hang()
                QL_ban_hang.ti_load_bill.Start()
            Else
                bolen_creat_bill = False
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_xuat_kho.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the receipt in one transaction and returns True only when every step it checks
    ''' succeeds. Any False result or exception rolls everything back.
    ''' </summary>
    Function creat_bill() As Boolean
        Dim i As Integer
        Dim tran As SqlTransaction = Nothing
        ' The header total is read from the total row kept by tong_bill.
        tong1 = Format(grv_bill.Rows.Item(grv_bill.Rows.Count - 1).Cells(7).Value, "")
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn

        Try
            sqlStr = "Insert into nhap (ms_khach,ms_vip,name_khach,"
            sqlStr = sqlStr & "tongtien,sdt_khach,trangthai,batdau,ketthuc,ms_nv,ms_company,ms_chuoi) "
            ' ms_khach and trangthai are written as the literal 0, and the vip, name and phone
            ' fields as empty text. batdau and ketthuc both take the server's GetDate.
            sqlStr = sqlStr & "Values(N'" & 0 & "',N'',"
            sqlStr = sqlStr & "N'',"
            sqlStr = sqlStr & "@tongtien,"
            sqlStr = sqlStr & "N'',"
            sqlStr = sqlStr & "N'" & 0 & "',GetDate(),GetDate(),"
            sqlStr = sqlStr & "@ms_nv,@ms_company,@ms_chuoi)"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.Add("@tongtien", SqlDbType.NVarChar).Value = CStr(tong1)
            sqlCmd.Parameters.Add("@ms_nv", SqlDbType.NVarChar).Value = Form1.tx_ms_login.Text
            sqlCmd.Parameters.Add("@ms_company", SqlDbType.NVarChar).Value = Form1.tx_ms_company.Text
            sqlCmd.Parameters.Add("@ms_chuoi", SqlDbType.NVarChar).Value = Form1.tx_ms_chuoi.Text
            sqlCnn.Open()
            ' The transaction starts after Open and is attached to the command. While a local
            ' transaction is pending, SqlClient requires every command on the connection to carry
            ' it, which is why the read-back adapter below is given it too.
            tran = sqlCnn.BeginTransaction()
            sqlCmd.Transaction = tran
            i = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                ' The id of the receipt just inserted is taken as the newest open (trangthai '0')
                ' receipt of this chain and this login, by ms descending.
                sqlStr = "Select top 1 * from nhap where trangthai = N'0'"
                sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi and ms_nv=@ms_nv"
                sqlStr = sqlStr & " order by ms desc"
                dt.Clear()
                sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Transaction = tran
                sqlAdap.SelectCommand.Parameters.Add("@ms_chuoi", SqlDbType.NVarChar).Value = Form1.tx_ms_chuoi.Text
                sqlAdap.SelectCommand.Parameters.Add("@ms_nv", SqlDbType.NVarChar).Value = Form1.tx_ms_login.Text
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    lbl_ms_bill.Text = dt.Rows.Item(0).Item("ms").ToString
                    Dim j As Integer

                    ' Inserts one nhap_detail row per bill data row, all tied to the receipt id
                    ' found above. Price and amount are converted from the cell text to numbers
                    ' and then sent as text.
                    For j = 0 To grv_bill.Rows.Count - 2
                        sqlStr = "Insert into nhap_detail (ms_bill,ms_hang,tenhang,dvt,"
                        sqlStr = sqlStr & "gia,sl,tien) "
                        sqlStr = sqlStr & "Values(@ms_bill,"
                        sqlStr = sqlStr & "@ms_hang,"
                        sqlStr = sqlStr & "@tenhang,"
                        sqlStr = sqlStr & "@dvt,"
                        sothuc2 = Format(grv_bill.Rows.Item(j).Cells(4).Value, "")
                        sqlStr = sqlStr & "@gia,"
                        sqlStr = sqlStr & "@sl,"
                        sothuc1 = Format(grv_bill.Rows.Item(j).Cells(7).Value, "")
                        sqlStr = sqlStr & "@tien)"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.Add("@ms_bill", SqlDbType.NVarChar).Value = lbl_ms_bill.Text
                        sqlCmd.Parameters.Add("@ms_hang", SqlDbType.NVarChar).Value = Convert.ToString(grv_bill.Rows.Item(j).Cells(1).Value)
                        sqlCmd.Parameters.Add("@tenhang", SqlDbType.NVarChar).Value = grv_bill.Rows.Item(j).Cells(2).Value.ToString
                        sqlCmd.Parameters.Add("@dvt", SqlDbType.NVarChar).Value = grv_bill.Rows.Item(j).Cells(3).Value.ToString
                        sqlCmd.Parameters.Add("@gia", SqlDbType.NVarChar).Value = CStr(sothuc2)
                        sqlCmd.Parameters.Add("@sl", SqlDbType.NVarChar).Value = Convert.ToString(grv_bill.Rows.Item(j).Cells(6).Value)
                        sqlCmd.Parameters.Add("@tien", SqlDbType.NVarChar).Value = CStr(sothuc1)
                        i = sqlCmd.ExecuteNonQuery


                    Next
                    ' i holds only the count from the last detail insert, so that single result
                    ' decides whether stock is updated.
                    If i > 0 Then
                        ' Each product's soluong grows by its bill quantity; quantity 5 on a
                        ' product with soluong 20 leaves 25.
                        For s As Integer = 0 To grv_bill.Rows.Count - 2
                            tong1 = Format(grv_bill.Rows(s).Cells(6).Value, "")
                            sqlStr = "Update hang set soluong = soluong + @sl where ms=@ms"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.Add("@sl", SqlDbType.Float).Value = tong1
                            sqlCmd.Parameters.Add("@ms", SqlDbType.VarChar).Value = Convert.ToString(grv_bill.Rows.Item(s).Cells(1).Value)
                            i = sqlCmd.ExecuteNonQuery
                        Next
                        ' Again only the last update's count is tested; it is 0 when that
                        ' product's ms matched no hang row.
                        If i > 0 Then
                            creat_bill = True
                        Else
                            creat_bill = False
                        End If
                    Else
                        creat_bill = False
                    End If
                End If
            End If
            ' If the header insert affected no rows, or the read-back found nothing, creat_bill
            ' keeps its default False and the transaction is rolled back.
            If creat_bill Then
                tran.Commit()
            Else
                tran.Rollback()
            End If
        Catch ex As Exception
            creat_bill = False
            If tran IsNot Nothing Then
                Try
                    tran.Rollback()
                Catch
                End Try
            End If
        Finally
            ' The shared command, adapter and dt are disposed here along with the connection.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Cancels the saved receipt. On success the bill becomes editable again and the buttons return
    ''' to their state before saving.
    ''' </summary>
    Private Sub bt_remove_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_bill.Click
        If MsgBox("Bạn muốn hủ y phiếu nhập hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_bill() Then
                MessageBox.Show("Hủy thành công!")
                bolen_creat_bill = False
                bt_creat_bill.Enabled = True
                bt_change_bill.Enabled = False
                bt_remove_bill.Enabled = False
                bt_print_xuat_kho.Enabled = False
                Call Load_hang()
                QL_ban_hang.ti_load_bill.Start()
            Else
                MessageBox.Show("Hủy phiếu nhập hàng thất bại!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Undoes creat_bill inside one transaction: it deletes the nhap header and its nhap_detail
    ''' rows for lbl_ms_bill, then subtracts each bill quantity from hang.soluong. It relies on
    ''' grv_bill still holding the rows from save time, which the bolen_creat_bill checks in the
    ''' editing handlers maintain.
    ''' </summary>
    Function remove_bill() As Boolean
        Dim i As Integer
        Dim tran As SqlTransaction = Nothing
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Delete from nhap "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.Add("@ms", SqlDbType.VarChar).Value = lbl_ms_bill.Text
            sqlCnn.Open()
            tran = sqlCnn.BeginTransaction()
            sqlCmd.Transaction = tran
            i = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                sqlStr = "Delete from nhap_detail where ms_bill="
                sqlStr = sqlStr & "@ms_bill"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.Add("@ms_bill", SqlDbType.VarChar).Value = lbl_ms_bill.Text
                i = sqlCmd.ExecuteNonQuery
                ' A receipt with no detail rows makes this count 0, so the whole cancel is rolled
                ' back.
                If i > 0 Then
                    For s As Integer = 0 To grv_bill.Rows.Count - 2
                        tong1 = Format(grv_bill.Rows(s).Cells(6).Value, "")
                        sqlStr = "Update hang set soluong = soluong - @sl where ms=@ms"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.Add("@sl", SqlDbType.Float).Value = tong1
                        sqlCmd.Parameters.Add("@ms", SqlDbType.VarChar).Value = Convert.ToString(grv_bill.Rows.Item(s).Cells(1).Value)
                        i = sqlCmd.ExecuteNonQuery
                    Next
                    If i > 0 Then
                        remove_bill = True
                    Else
                        remove_bill = False
                    End If
                Else
                    remove_bill = False
                End If
            End If
            ' When the header delete affected no rows, remove_bill keeps its default False and
            ' nothing is committed.
            If remove_bill Then
                tran.Commit()
            Else
                tran.Rollback()
            End If
        Catch ex As Exception
            remove_bill = False
            If tran IsNot Nothing Then
                Try
                    tran.Rollback()
                Catch
                End Try
            End If
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Copies the displayed text of the 8 bill columns for each data row into the print form's
    ''' grid, skipping the total row, then hides this form and QL_ban_hang.
    ''' </summary>
    Private Sub bt_print_xuat_kho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_print_xuat_kho.Click
        pr_nhap_kho.Show()
        pr_nhap_kho.grv_bill.Rows.Clear()
        For i As Integer = 0 To grv_bill.Rows.Count - 2
            pr_nhap_kho.grv_bill.Rows.Add()
            For j As Integer = 0 To 7
                pr_nhap_kho.grv_bill.Rows(i).Cells(j).Value = grv_bill.Rows(i).Cells(j).FormattedValue
            Next
        Next
        Me.Hide()
        QL_ban_hang.Hide()
        pr_nhap_kho.grv_bill.ClearSelection()
    End Sub


#Region "Sub tinh tong"
    ''' <summary>
    ''' Sums column 7 over rows whose name cell shows text, which skips blank rows and the total row
    ''' itself, and writes the sum into the last row. For example, amounts "1,500" and 800 give
    ''' 2300, stored as "2,300".
    ''' </summary>
    Private Sub tong_bill()
        tong1 = 0
        For i As Integer = 0 To grv_bill.Rows.Count - 1
            If grv_bill.Rows.Item(i).Cells(2).FormattedValue = "" Then
                Continue For
            End If
            sothuc1 = Format(grv_bill.Rows(i).Cells(7).Value, "")
            tong1 = tong1 + sothuc1
        Next
        If tong1 > 999 Then
            grv_bill.Rows.Item(grv_bill.Rows.Count - 1).Cells(7).Value = Format(tong1, "#,#")
        Else
            grv_bill.Rows.Item(grv_bill.Rows.Count - 1).Cells(7).Value = tong1
        End If

    End Sub

#End Region

    Private Sub tx_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_code.Click

    End Sub

    ''' <summary>
    ''' While the code box has focus, pressing Enter triggers the code search.
    ''' </summary>
    Private Sub tx_code_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx_code.GotFocus
        Me.AcceptButton = bt_search_code
    End Sub

    ''' <summary>
    ''' Looks up the typed code only among the product rows currently loaded, so a product outside
    ''' the selected group or search filter is not found.
    ''' </summary>
    Private Sub bt_search_code_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_search_code.Click
        Call Search_code_add()
        If bolen_search_code Then
            If bolen_creat_bill Then
                MessageBox.Show("Lô hàng đã nhập xong hãy hủy để làm lại!")
            Else
                Dim row As Integer
                row = CInt(lbl_row_hang.Text)
                Try
                    If grv_hang.Rows.Item(row).Cells(0).Value.ToString <> "" Then
                        lbl_ms_hang.Text = grv_hang.Rows.Item(row).Cells(0).Value.ToString
                        Call add_to_bill()
                    End If
                Catch ex As Exception
                End Try
            End If
        Else
            MessageBox.Show("Hàng này không thấy Nhóm cần tìm!")
        End If
    End Sub

    ''' <summary>
    ''' Scans column 6 (code_hang) of every product row. The loop does not stop at a match, so with
    ''' duplicate codes the last matching row wins. The code box is cleared after each search, and
    ''' the result is reported only through bolen_search_code.
    ''' </summary>
    Function Search_code_add() As Boolean
        bolen_search_code = False
        If grv_hang.Rows.Count > 0 Then
            For i As Integer = 0 To grv_hang.Rows.Count - 1
                ' Convert.ToString gives "" for a null or DBNull cell, so an empty code box
                ' matches products that have no code.
                If Convert.ToString(grv_hang.Rows.Item(i).Cells(6).Value) = tx_code.Text Then
                    bolen_search_code = True
                    lbl_row_hang.Text = i
                End If
            Next
            tx_code.Clear()
        End If
    End Function

    ''' <summary>
    ''' Replaces the selected row's quantity with the typed value and sets the amount to price ×
    ''' quantity. For example, price 1200 and input 4 give 4800.
    ''' </summary>
    Private Sub bt_dat_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dat_sl.Click
        If bolen_creat_bill Then
            MessageBox.Show("Phiếu nhập kho đã tạo xong hãy hủy để làm lại!")
            Exit Sub
        End If
        If tx_sl_them.Text <> "" Then

            Try
                sothuc1 = Format(grv_bill.Rows.Item(lbl_row_bill.Text).Cells(4).Value.ToString, "")
                sothuc3 = Format(tx_sl_them.Text, "")
                tong1 = sothuc1 * sothuc3
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(6).Value = sothuc3
                grv_bill.Rows.Item(lbl_row_bill.Text).Cells(7).Value = tong1
                Call tong_bill()
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
