' Adds, changes and removes rows of the nguyenlieu table, always filtered by the ms_company and
' ms_chuoi values read from Form1, while a grid lists the rows of the group chosen in cb_nhom_set.
' On load the form reads the connection string from Form1 and binds the group combo, and the
' combo's value-changed handler rebuilds the grid query and refills the grid. A grid click, or a
' barcode that already exists, copies that record into the edit fields and into lbl_ms_hang, and
' the change and remove buttons then act on that record. Every data method shares the sqlStr,
' sqlCnn, sqlCmd, sqlAdap and dt fields and opens a new connection for each call.
Imports System.Data.SqlClient

Public Class Add_nl
    ''' <summary>
    ''' sqlStrhang is the query Load_hang runs. It starts unfiltered, and
    ''' cb_nhom_set_SelectedValueChanged replaces it with one filtered by nhom (unless all groups
    ''' are shown), ms_company and ms_chuoi.
    ''' </summary>
    Dim sqlStr As String = "", sqlStrhang As String = "Select * from nguyenlieu"
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Shared by check_hang and check_hang_for_change, which clear it before each fill; Load_hang
    ''' uses its own local table.
    ''' </summary>
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim sqlNhomhang As String = ""
    ''' <summary>
    ''' While True, tx_code_TextChanged stops updating num_add_code, so num_add_code keeps the
    ''' length the code had before the next scan. Emptying tx_code sets both back to False and 0.
    ''' </summary>
    Dim bolen_added_code As Boolean = False
    Dim num_add_code As Integer = 0

    Private Sub Add_nl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read once here; every later connection in this form uses this copy.
        sqlconec = Form1.tx_sql.Text
        ' Binding the combo's DataSource normally raises SelectedValueChanged, and that handler
        ' builds sqlStrhang and fills the grid, so no direct Load_hang call is needed here.
        Load_nhom_menu()

        ' When the login value is "4", only adding stays available; change and remove are
        ' disabled.
        If Form1.tx_admin_login.Text = "4" Then
            bt_change.Enabled = False
            bt_remove.Enabled = False
        End If
        ttip.SetToolTip(tx_code, "Trỏ chuột vào trước khi quét mã vạch để tìm, thêm mới hoặc thay đổi. Hãy để trống nếu nguyên liệu không có mã vạch.")
    End Sub

    Private Sub tx_gia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_gia.KeyPress
        ' Character code 8 is Backspace and always passes; besides it only digits and the comma
        ' are accepted. The text is later converted to Double under the current culture.
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> "," Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        Try
            ' Keeps only what was typed after the first num_add_code characters. Example: the
            ' field held "123" (num_add_code = 3) and "456789" was scanned after it, so the text
            ' "123456789" becomes "456789". If nothing was added after those characters, the
            ' text is kept as it is.
            If bolen_added_code = True And num_add_code <> 0 And tx_code.Text.Length > num_add_code Then
                tx_code.Text = tx_code.Text.Substring(num_add_code, tx_code.Text.Length - num_add_code)
            End If

            ' A barcode that already exists loads that record and switches the form to change
            ' mode, so no insert happens. An empty barcode skips this check, so items without a
            ' barcode are never treated as duplicates.
            If check_hang() = True Then
                MessageBox.Show("Nguyên liệu này đã có trong kho.")
            Else
                ' Set before validation, so a failed attempt still freezes num_add_code, and the
                ' next add or change trims the earlier characters.
                bolen_added_code = True
                If tx_select.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên nguyên liệu.")
                    Exit Sub
                End If
                If tx_dvt.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên đơn vị.")
                    Exit Sub
                End If
                If tx_gia.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập giá nguyên liệu.")
                    Exit Sub
                End If
                ' Also returns False when tx_huhao or tx_soluong is empty, because converting that
                ' text throws inside add_new.
                If add_new() = True Then
                    Load_hang()
                    tx_select.Clear()
                    pb_logo.ImageLocation = ""
                    tx_code_hang.Clear()
                    ' Clearing tx_code raises TextChanged with empty text, which resets
                    ' bolen_added_code and num_add_code.
                    tx_code.Clear()
                    lbl_ms_hang.Text = ""
                    MessageBox.Show("Thêm nguyên liệu mới thành công.")
                Else
                    MessageBox.Show("Thêm nguyên liệu mới thất bại.")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds a row in the current company and ms_chuoi with the barcode in tx_code. On a match it
    ''' copies the first row into the fields, disables add and makes Enter trigger change. It has no
    ''' Catch, so database or conversion errors reach the caller's Try.
    ''' </summary>
    Function check_hang() As Boolean
        If tx_code.Text = "" Then
            Return False
        End If
        sqlStr = "Select * from nguyenlieu where code=@code and ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@code", tx_code.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_hang.Text = dt.Rows(0)("ms")
                tx_select.Text = dt.Rows(0)("name")
                ' The image is shown only if the stored path exists as a local file. Otherwise
                ' ImageLocation is cleared, so a later change saves an empty images value.
                If FileIO.FileSystem.FileExists(dt.Rows(0)("images").ToString) Then
                    pb_logo.Load(dt.Rows(0)("images"))
                    pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    pb_logo.ImageLocation = ""
                End If
                tx_code_hang.Text = dt.Rows(0)("code_hang")
                tx_dvt.Text = dt.Rows(0)("dvt")
                tx_gia.Text = dt.Rows(0)("giamv")
                tx_huhao.Text = dt.Rows(0)("huhao")
                tx_soluong.Text = dt.Rows(0)("soluongnhap")
                ' Setting SelectedValue raises SelectedValueChanged, which reloads the grid with
                ' this record's group.
                cb_nhom_set.SelectedValue = dt.Rows(0)("nhom")
                bt_add.Enabled = False
                Me.AcceptButton = bt_change
                Return True
            Else
                Return False
            End If
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts a row built from the edit fields and returns True when the insert affects a row. Any
    ''' exception is swallowed, and the function then returns its default, False.
    ''' </summary>
    Function add_new() As Boolean
        Dim tl_buy, vatbuy As Double, codeimage As String, price As Double
        Dim soluong As Double
        ' pb_logo.Load sets ImageLocation to the loaded path, in bt_up_ima, check_hang or a grid
        ' click, so this is the path stored in the images column.
        If pb_logo.ImageLocation = "" Then
            codeimage = ""
        Else
            codeimage = pb_logo.ImageLocation.ToString
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ' Format with an empty format string returns the text. Assigning it to a Double
            ' converts it under the current culture, and empty or non-numeric text throws.
            tl_buy = Format(tx_gia.Text, "")
            vatbuy = Format(tx_huhao.Text, "")
            soluong = Format(tx_soluong.Text, "")
            ' soluong minus huhao percent of it. Example: soluong 10 and huhao 5 give 10 - 50/100
            ' = 9.5, which is saved as soluong while soluongnhap keeps 10.
            price = soluong - (soluong * vatbuy) / 100
            sqlCnn.Open()
            sqlStr = "Insert into nguyenlieu (name,images,code_hang,code,dvt,giamv,huhao,soluong,soluongnhap,nhom,ms_company,ms_chuoi)"
            sqlStr = sqlStr & "Values (@name,"
            sqlStr = sqlStr & "@images,"
            sqlStr = sqlStr & "@code_hang,"
            sqlStr = sqlStr & "@code,"
            sqlStr = sqlStr & "@dvt,"
            sqlStr = sqlStr & "@giamv,@huhao,"
            sqlStr = sqlStr & "@soluong,"
            sqlStr = sqlStr & "@soluongnhap,"
            sqlStr = sqlStr & "@nhom,@ms_company,@ms_chuoi)"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name", tx_select.Text)
            sqlCmd.Parameters.AddWithValue("@images", codeimage)
            sqlCmd.Parameters.AddWithValue("@code_hang", tx_code_hang.Text)
            sqlCmd.Parameters.AddWithValue("@code", tx_code.Text)
            sqlCmd.Parameters.AddWithValue("@dvt", tx_dvt.Text)
            ' Numbers are sent as strings made by CStr, so their decimal separator follows the
            ' current culture.
            sqlCmd.Parameters.AddWithValue("@giamv", CStr(tl_buy))
            sqlCmd.Parameters.AddWithValue("@huhao", CStr(vatbuy))
            sqlCmd.Parameters.AddWithValue("@soluong", CStr(price))
            sqlCmd.Parameters.AddWithValue("@soluongnhap", CStr(soluong))
            sqlCmd.Parameters.AddWithValue("@nhom", Convert.ToString(cb_nhom_set.SelectedValue))
            ' These tag the new row so the grid and the barcode lookups, which filter on the same
            ' values, can find it.
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim rint As Integer
            rint = sqlCmd.ExecuteNonQuery
            If rint > 0 Then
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
    ''' Binds cb_nhom_set to the nhomnl groups of the current company (ms_chuoi is not used), with
    ''' msnhom as value and tennhom as display text. Errors are swallowed, which leaves the combo
    ''' unbound.
    ''' </summary>
    Private Sub Load_nhom_menu()
        sqlStr = "Select * from nhomnl where ms_company=@ms_company"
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

    Private Sub tx_soluong_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_soluong.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> "," Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs sqlStrhang with all three parameters bound; a parameter the current query text doesn't
    ''' use has no effect.
    ''' </summary>
    Private Sub Load_hang()
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStrhang, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@nhom", sqlNhomhang)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        ' The grid is cleared before the query, so a failed load leaves it empty.
        grv_hang.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' A row is added for every record except the last, and the last one is written
                    ' into the row the grid keeps after Rows.Clear. Example: 3 records give 2
                    ' Rows.Add calls and fill indexes 0 to 2.
                    If i <> dt.Rows.Count - 1 Then
                        grv_hang.Rows.Add()
                    End If
                    ' The column order 0 to 9 must match the indexes grv_hang_MouseClick reads
                    ' back.
                    grv_hang.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    grv_hang.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    grv_hang.Rows(i).Cells(2).Value = dt.Rows(i)("images")
                    grv_hang.Rows(i).Cells(3).Value = dt.Rows(i)("code_hang")
                    grv_hang.Rows(i).Cells(4).Value = dt.Rows(i)("code")
                    grv_hang.Rows(i).Cells(5).Value = dt.Rows(i)("dvt")
                    grv_hang.Rows(i).Cells(6).Value = dt.Rows(i)("giamv")
                    grv_hang.Rows(i).Cells(7).Value = dt.Rows(i)("huhao")
                    grv_hang.Rows(i).Cells(8).Value = dt.Rows(i)("soluongnhap")
                    grv_hang.Rows(i).Cells(9).Value = dt.Rows(i)("nhom")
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
    ''' The combo holds both the grid filter and the group saved by add and change, so changing it
    ''' by code also reloads the grid.
    ''' </summary>
    Private Sub cb_nhom_set_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_nhom_set.SelectedValueChanged
        Try
            ' When the displayed text is "Tất cả", the nhom filter is dropped and @nhom is left
            ' empty.
            If cb_nhom_set.Text = "Tất cả" Then
                sqlNhomhang = ""
                sqlStrhang = "Select * from nguyenlieu where ms_company=@ms_company"
            Else
                sqlNhomhang = Convert.ToString(cb_nhom_set.SelectedValue)
                sqlStrhang = "Select * from nguyenlieu where nhom=@nhom and ms_company=@ms_company"
            End If
            ' Both branches need the ms_chuoi filter, so it is appended once here.
            sqlStrhang = sqlStrhang & " and ms_chuoi=@ms_chuoi"
            Load_hang()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields and lbl_ms_hang, then switches the form to
    ''' change mode.
    ''' </summary>
    Private Sub grv_hang_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_hang.MouseClick
        Try
            Dim i As Integer = grv_hang.CurrentRow.Index
            ' If the first cell holds no value, ToString throws and the Catch ignores the click.
            If grv_hang.Rows(i).Cells(0).Value.ToString <> "" Then
                lbl_ms_hang.Text = grv_hang.Rows(i).Cells(0).Value.ToString
                tx_select.Text = grv_hang.Rows(i).Cells(1).Value.ToString
                tx_code_hang.Text = grv_hang.Rows(i).Cells(3).Value.ToString
                tx_code.Text = grv_hang.Rows(i).Cells(4).Value.ToString
                tx_dvt.Text = grv_hang.Rows(i).Cells(5).Value.ToString
                tx_gia.Text = grv_hang.Rows(i).Cells(6).Value.ToString
                tx_huhao.Text = grv_hang.Rows(i).Cells(7).Value.ToString
                tx_soluong.Text = grv_hang.Rows(i).Cells(8).Value.ToString
                bt_add.Enabled = False
                Me.AcceptButton = bt_change
                ' Set explicitly because TextChanged doesn't update num_add_code while
                ' bolen_added_code is True. A code scanned after this click is then cut down to
                ' the new characters.
                num_add_code = tx_code.Text.Length
                If FileIO.FileSystem.FileExists(grv_hang.Rows(i).Cells(2).Value.ToString) = True Then
                    pb_logo.Load(grv_hang.Rows(i).Cells(2).Value.ToString)
                    pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    pb_logo.ImageLocation = ""
                End If
                ' This also raises SelectedValueChanged, reloading the grid with the record's
                ' group.
                cb_nhom_set.SelectedValue = grv_hang.Rows(i).Cells(9).Value.ToString
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        Try
            ' Same trimming of earlier barcode characters as in bt_add_Click.
            If bolen_added_code = True And num_add_code <> 0 And tx_code.Text.Length > num_add_code Then
                tx_code.Text = tx_code.Text.Substring(num_add_code, tx_code.Text.Length - num_add_code)
            End If

            If MsgBox("Bạn chắc chắn muốn thay đổi?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
                If check_hang_for_change() = True Then
                    bolen_added_code = True
                    MessageBox.Show("Mã nguyên liệu này đã có trong kho.")
                Else
                    ' False lets num_add_code follow tx_code again from the next edit on.
                    bolen_added_code = False
                    If tx_select.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên nguyên liệu.")
                        Exit Sub
                    End If
                    If tx_dvt.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên đơn vị.")
                        Exit Sub
                    End If
                    If tx_gia.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập giá nguyên liệu.")
                        Exit Sub
                    End If
                    If chang_hang() = True Then
                        MessageBox.Show("Thay đổi thành công.")
                        Load_hang()
                        ' After a change or removal the grid is reloaded and Start is called on
                        ' QL_ban_hang.ti_load_hang; adding does only the reload.
                        QL_ban_hang.ti_load_hang.Start()
                    Else
                        MessageBox.Show("Thay đổi thất bại.")
                    End If
                End If
            Else
                bolen_added_code = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as check_hang, but it skips the row whose ms equals lbl_ms_hang, so only another
    ''' record with this barcode counts. On a hit it copies that other record into the form,
    ''' lbl_ms_hang included, so the form then shows the record that owns the code.
    ''' </summary>
    Function check_hang_for_change() As Boolean
        If tx_code.Text = "" Then
            Return False
        End If
        sqlStr = "Select * from nguyenlieu where code=@code and ms <> @ms and ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@code", tx_code.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_hang.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_hang.Text = dt.Rows(0)("ms")
                tx_select.Text = dt.Rows(0)("name")
                If FileIO.FileSystem.FileExists(dt.Rows(0)("images").ToString) Then
                    pb_logo.Load(dt.Rows(0)("images"))
                    pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    pb_logo.ImageLocation = ""
                End If
                tx_code_hang.Text = dt.Rows(0)("code_hang")
                tx_dvt.Text = dt.Rows(0)("dvt")
                tx_gia.Text = dt.Rows(0)("giamv")
                tx_huhao.Text = dt.Rows(0)("huhao")
                tx_soluong.Text = dt.Rows(0)("soluongnhap")
                cb_nhom_set.SelectedValue = dt.Rows(0)("nhom")
                bt_add.Enabled = False
                Me.AcceptButton = bt_change
                Return True
            Else
                Return False
            End If
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Updates the row whose ms equals lbl_ms_hang, converting and deriving soluong the same way as
    ''' add_new. ms_company and ms_chuoi are left as they are. It returns False when no row matched
    ''' or when anything throws.
    ''' </summary>
    Function chang_hang() As Boolean
        Dim tl_buy, vatbuy As Double, codeimage As String, price As Double
        Dim soluong As Double
        If pb_logo.ImageLocation = "" Then
            codeimage = ""
        Else
            codeimage = pb_logo.ImageLocation.ToString
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            tl_buy = Format(tx_gia.Text, "")
            vatbuy = Format(tx_huhao.Text, "")
            soluong = Format(tx_soluong.Text, "")
            price = soluong - (soluong * vatbuy) / 100
            sqlCnn.Open()
            sqlStr = "Update nguyenlieu set "
            sqlStr = sqlStr & "name=@name,"
            sqlStr = sqlStr & "images=@images,"
            sqlStr = sqlStr & "code_hang=@code_hang,"
            sqlStr = sqlStr & "code=@code,"
            sqlStr = sqlStr & "dvt=@dvt,"
            sqlStr = sqlStr & "giamv=@giamv,huhao=@huhao,"
            sqlStr = sqlStr & "soluong=@soluong,"
            sqlStr = sqlStr & "soluongnhap=@soluongnhap,"
            sqlStr = sqlStr & "nhom=@nhom "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name", tx_select.Text)
            sqlCmd.Parameters.AddWithValue("@images", codeimage)
            sqlCmd.Parameters.AddWithValue("@code_hang", tx_code_hang.Text)
            sqlCmd.Parameters.AddWithValue("@code", tx_code.Text)
            sqlCmd.Parameters.AddWithValue("@dvt", tx_dvt.Text)
            sqlCmd.Parameters.AddWithValue("@giamv", CStr(tl_buy))
            sqlCmd.Parameters.AddWithValue("@huhao", CStr(vatbuy))
            sqlCmd.Parameters.AddWithValue("@soluong", CStr(price))
            sqlCmd.Parameters.AddWithValue("@soluongnhap", CStr(soluong))
            sqlCmd.Parameters.AddWithValue("@nhom", Convert.ToString(cb_nhom_set.SelectedValue))
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_hang.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim rint As Integer
            rint = sqlCmd.ExecuteNonQuery
            If rint > 0 Then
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
    ''' Asks for confirmation first; remove_hang acts on the record in lbl_ms_hang.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ nguyên liệu này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_hang() = True Then
                MessageBox.Show("Gỡ bỏ nguyên liệu thành công.")
                Load_hang()
                QL_ban_hang.ti_load_hang.Start()
            Else
                MessageBox.Show("Gỡ bỏ nguyên liệu thất bại.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes by ms alone. It returns False when no row was deleted or the command threw, which
    ''' covers an empty lbl_ms_hang.
    ''' </summary>
    Function remove_hang() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from nguyenlieu "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.Parameters.Clear()
            ' lbl_ms_hang keeps the last record loaded by a grid click or a barcode lookup.
            ' bt_nhap_lai and a successful add reset it.
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_hang.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim rint As Integer
            rint = sqlCmd.ExecuteNonQuery
            If rint > 0 Then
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

    Private Sub bt_import_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_import_excel.Click

    End Sub

    ''' <summary>
    ''' Resets only name, image, item code, barcode and the selected record id, and switches Enter
    ''' back to add.
    ''' </summary>
    Private Sub bt_nhap_lai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_nhap_lai.Click
        tx_select.Clear()
        pb_logo.ImageLocation = ""
        tx_code_hang.Clear()
        tx_code.Clear()
        lbl_ms_hang.Text = ""
        bt_add.Enabled = True
        Me.AcceptButton = bt_add
    End Sub

    ''' <summary>
    ''' While the flag is False, num_add_code follows the code length. While it is True, the value
    ''' stays frozen until the box is emptied, which resets both.
    ''' </summary>
    Private Sub tx_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_code.TextChanged
        If bolen_added_code = True Then
            If tx_code.Text.Length = 0 Then
                bolen_added_code = False
                num_add_code = 0
            End If
        Else
            num_add_code = tx_code.Text.Length
        End If
    End Sub

    ''' <summary>
    ''' Loads the chosen file into pb_logo, so add_new or chang_hang stores its path in the images
    ''' column.
    ''' </summary>
    Private Sub bt_up_ima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_up_ima.Click
        Dim open As New OpenFileDialog()
        open.Filter = "Loại file (*.jpg *.png *.gif *.bmp) |*.jpg; *.png; *.gif; *.bmp|All Files(*.*) |*.*"
        If open.ShowDialog() = DialogResult.OK AndAlso open.FileName <> "" Then
            pb_logo.Load(open.FileName)
            pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as tx_gia: Backspace, digits and the comma only.
    ''' </summary>
    Private Sub tx_huhao_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_huhao.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> "," Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
End Class
