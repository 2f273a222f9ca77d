' Manages the hang items of the company and chain held in Form1, and the congthuc ingredient lines
' that belong to an item, against SQL Server. On load, the nhomhang groups are bound to
' cb_nhom_set, whose SelectedValueChanged handler rebuilds sqlStrhang and fills grv_hang through
' Load_hang. Clicking a row, or scanning a barcode that check_hang finds, loads an item into the
' editors, which bt_add, bt_change and bt_remove then write back. An item whose ct is 1 widens the
' form and lists its congthuc rows, edited against the nguyenlieu grid. Every query method
' reassigns the shared sqlCnn and sqlAdap and clears the shared dt, so anything that triggers a
' loader must finish reading dt first.
Imports System.Data.SqlClient

Public Class Tao_hang_moi
    ''' <summary>
    ''' Scratch query text; each method rebuilds it completely before it runs a query.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Item query for Load_hang. It starts unfiltered, and cb_nhom_set_SelectedValueChanged
    ''' replaces it with a version filtered by group, company and chain.
    ''' </summary>
    Dim sqlStrhang As String = "Select * from hang"
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Shared result table, cleared and refilled by check_hang, check_hang_for_change, Load_hang,
    ''' Load_nl and Load_ct.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string copied from Form1.tx_sql in the Load handler; every query method opens a
    ''' new connection from it, so no query can run before Load.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' While this is False, tx_code_TextChanged keeps num_add_code equal to the length of tx_code.
    ''' Once it is True, num_add_code is frozen at the length of the code that was there, until
    ''' tx_code is emptied.
    ''' </summary>
    Dim bolen_added_code As Boolean = False
    Dim num_add_code As Integer = 0

    Private Sub Tao_hang_moi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Starts the ti_load_hang timer on QL_ban_hang; the same happens when this form is
        ' minimized.
        QL_ban_hang.ti_load_hang.Start()
    End Sub

    Private Sub Tao_hang_moi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        ' When the first call finds no group and inserts the default one, this second call reads
        ' it back and binds the combo box.
        If load_nhom_menu() = False Then
            load_nhom_menu()
        End If

        Load_nl()
        ' A login level of "4" leaves adding possible but disables changing and removing items.
        If Form1.tx_admin_login.Text = "4" Then
            bt_change.Enabled = False
            bt_remove.Enabled = False
        End If
        ttip.SetToolTip(tx_code, "Trỏ chuột vào trước khi quét mã vạch để tìm, thêm mới hoặc thay đổi. Hãy để trống nếu SP dịch vụ không có mã vạch.")
        ' Raises cb_ct_SelectedIndexChanged, which puts the defaults 0 for tx_gia_mv and 10000 for
        ' tx_soluong.
        cb_ct.SelectedIndex = 0
        ' 596 is the narrow layout; grv_hang_MouseClick widens the form to 914 when it shows a
        ' recipe.
        Me.Width = 596
    End Sub
    Private Sub tx_gia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_gia.KeyPress
        ' Code 8 is backspace. Apart from it, only digits and the comma are accepted, so a dot is
        ' refused here.
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ","c Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        ' Any exception, including one from check_hang's query, ends the click without a message.
        Try
            ' Keeps only the text after the first num_add_code characters. For example, with
            ' num_add_code = 4 and tx_code = "ABCD5678", the result is "5678". If nothing was
            ' added after those characters, the text is kept as it is.
            If bolen_added_code = True And num_add_code <> 0 And tx_code.Text.Length > num_add_code Then
                Me.tx_code.Text = tx_code.Text.Substring(num_add_code, tx_code.Text.Length - num_add_code)
            End If

            ' On a hit, check_hang has already loaded the existing item and switched the form to
            ' change mode.
            If check_hang() = True Then
                MessageBox.Show("SP dịch vụ này đã có trong kho.")
                Exit Sub
            Else
                ' Freezes num_add_code at the current code length. For example, if validation then
                ' fails with code "8931234" (7 characters) and a second scan makes it
                ' "89312348931234", the next click trims it back to "8931234".
                bolen_added_code = True
            End If
            If Me.tx_select.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập tên SP dịch vụ.")
                Exit Sub
            End If
            If Me.tx_dvt.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập tên đơn vị.")
                Exit Sub
            End If
            If tx_gia.Text.Length < 1 Then
                MessageBox.Show("Vui lòng nhập giá SP dịch vụ.")
                Exit Sub
            End If
            ' False covers both an insert that wrote no row and an error that add_new swallowed,
            ' such as a quantity text that does not convert.
            If add_new() = True Then
                Load_hang()
                tx_select.Clear()
                pb_logo.ImageLocation = ""
                tx_code_hang.Clear()
                ' Clearing tx_code runs tx_code_TextChanged, which resets bolen_added_code and
                ' num_add_code for the next item. tx_dvt, the prices and the quantity keep their
                ' values.
                tx_code.Clear()
                lbl_ms_hang.Text = ""
                MessageBox.Show("Thêm SP dịch vụ mới thành công.")
            Else
                MessageBox.Show("Thêm SP dịch vụ mới thất bại.")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the barcode already exists in this company and chain, and loads that item
    ''' into the form. An empty barcode is never checked, so items without a barcode may repeat. A
    ''' query error goes to the caller.
    ''' </summary>
    Public Function check_hang() As Boolean
        If Me.tx_code.Text = "" Then
            Return False
        End If
        ' A barcode counts as a duplicate only within the same company and chain.
        Me.sqlStr = "Select * from hang where code=@code and ms_company=@ms_company"
        Me.sqlStr = sqlStr + " and ms_chuoi=@ms_chuoi"

        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@code", tx_code.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Me.dt.Clear()
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' The columns are assigned straight to Text, so a DBNull value throws here.
                ' Finally still closes the connection and the error reaches the caller.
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
                tx_gia.Text = dt.Rows(0)("gia")
                tx_giasi.Text = dt.Rows(0)("giasi")
                tx_soluong.Text = dt.Rows(0)("soluong")
                ' Setting SelectedValue raises SelectedValueChanged, which reloads grv_hang and
                ' clears dt. That is why this comes after every read of dt.
                cb_nhom_set.SelectedValue = dt.Rows(0)("nhom")

                ' Disables adding and makes Enter trigger bt_change, so the loaded item can only
                ' be changed.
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
    ''' Inserts the editor fields as a new hang row under Form1's company and chain, and returns
    ''' True when a row was written. Price and quantity texts pass through Format and an implicit
    ''' conversion to Double under the current culture, then back to text with CStr, so "12000" is
    ''' sent as "12000". A text that doesn't convert, such as an empty tx_soluong, throws inside
    ''' Try; the catch swallows it and the function ends with False.
    ''' </summary>
    Public Function add_new() As Boolean
        Dim gia_mv As Double = 0
        Dim gia As Double
        Dim giasi As Double = 0
        gia = 0
        Dim string_images As String
        ' PictureBox.Load sets ImageLocation, so what is stored is the file path, not the image
        ' data.
        If Me.pb_logo.ImageLocation = "" Then
            string_images = ""
        Else
            string_images = pb_logo.ImageLocation.ToString
        End If

        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlCmd.Connection = Me.sqlCnn
        Try
            gia = Format(Me.tx_gia.Text)
            ' The wholesale and purchase prices are optional and stay 0 when empty.
            If Me.tx_giasi.Text <> "" Then
                giasi = Format(Me.tx_giasi.Text)
            End If
            If Me.tx_gia_mv.Text <> "" Then
                gia_mv = Format(Me.tx_gia_mv.Text)
            End If

            Dim soluong As Double = Format(Me.tx_soluong.Text)
            Me.sqlCnn.Open()
            sqlStr = "Insert into hang (name,images,code_hang,code,dvt,gia,giasi,soluong,nhom,ms_company,ms_chuoi,gia_mv,ct)"
            sqlStr = sqlStr + "Values (@name,"
            sqlStr = sqlStr + "@images,"
            sqlStr = sqlStr + "@code_hang,"
            sqlStr = sqlStr + "@code,"
            sqlStr = sqlStr + "@dvt,"
            sqlStr = sqlStr + "@gia,@giasi,"
            sqlStr = sqlStr + "@soluong,"
            sqlStr = sqlStr + "@nhom,@ms_company,@ms_chuoi,"
            sqlStr = sqlStr + "@gia_mv,@ct)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name", Me.tx_select.Text)
            sqlCmd.Parameters.AddWithValue("@images", string_images)
            sqlCmd.Parameters.AddWithValue("@code_hang", Me.tx_code_hang.Text)
            sqlCmd.Parameters.AddWithValue("@code", Me.tx_code.Text)
            sqlCmd.Parameters.AddWithValue("@dvt", Me.tx_dvt.Text)
            sqlCmd.Parameters.AddWithValue("@gia", CStr(gia))
            sqlCmd.Parameters.AddWithValue("@giasi", CStr(giasi))
            sqlCmd.Parameters.AddWithValue("@soluong", CStr(soluong))
            ' Convert.ToString turns a missing selection (Nothing) into an empty string.
            sqlCmd.Parameters.AddWithValue("@nhom", Convert.ToString(cb_nhom_set.SelectedValue))
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCmd.Parameters.AddWithValue("@gia_mv", CStr(gia_mv))
            ' The cb_ct index is stored as "0" or "1"; grv_hang_MouseClick reads "1" back to show
            ' the recipe panel.
            sqlCmd.Parameters.AddWithValue("@ct", CStr(cb_ct.SelectedIndex))

            Dim n As Integer = sqlCmd.ExecuteNonQuery()
            If n > 0 Then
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
    ''' Binds the company's nhomhang rows to cb_nhom_set, with msnhom as the value and tennhom as
    ''' the text; groups are filtered by company only, not chain. When the company has no group, it
    ''' inserts one named "Tất cả" and returns False without binding. That name matters, because
    ''' cb_nhom_set_SelectedValueChanged treats it as "every group". Errors are swallowed.
    ''' </summary>
    Public Function load_nhom_menu() As Boolean


        Me.sqlStr = "Select * from nhomhang where ms_company=@ms_company"

        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Me.sqlCmd.Connection = sqlCnn
        ' A local table, because the combo box keeps it as its DataSource, and the shared dt is
        ' cleared by every other loader.
        Dim dt = New DataTable
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
            If dt.Rows.Count <= 0 Then
                Me.sqlStr = "Insert nhomhang (tennhom,ms_company) "
                Me.sqlStr = sqlStr + "Values(N'Tất cả',"
                Me.sqlStr = sqlStr + "@ms_company)"
                Me.sqlCmd.CommandText = Me.sqlStr
                Me.sqlCmd.CommandType = CommandType.Text
                Me.sqlCmd.Parameters.Clear()
                Me.sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlCmd.ExecuteNonQuery()
                Return False
            Else
                ' Binding can raise SelectedValueChanged, whose handler fills grv_hang for the
                ' group that gets selected.
                cb_nhom_set.DataSource = dt
                cb_nhom_set.ValueMember = "msnhom"
                cb_nhom_set.DisplayMember = "tennhom"

            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    Private Sub tx_soluong_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_soluong.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ","c Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills grv_hang from sqlStrhang. All three parameters are added even when the current query
    ''' text names none of them.
    ''' </summary>
    Private Sub Load_hang()
        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStrhang, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@nhom", Convert.ToString(cb_nhom_set.SelectedValue))
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Me.grv_hang.Rows.Clear()
        Me.dt.Clear()
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' Adds one row fewer than the table holds. Writing Rows(i) for the last index
                ' relies on the grid still holding one row after Clear; with 3 result rows there
                ' are 2 Adds and indexes 0 to 2 are written.
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        grv_hang.Rows.Add()
                    End If
                    ' Cells 0 to 11 hold ms, name, images, code_hang, code, dvt, gia, giasi,
                    ' soluong, nhom, gia_mv and ct. grv_hang_MouseClick reads them back by these
                    ' indexes.
                    grv_hang.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    grv_hang.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    grv_hang.Rows(i).Cells(2).Value = dt.Rows(i)("images")
                    grv_hang.Rows(i).Cells(3).Value = dt.Rows(i)("code_hang")
                    grv_hang.Rows(i).Cells(4).Value = dt.Rows(i)("code")
                    grv_hang.Rows(i).Cells(5).Value = dt.Rows(i)("dvt")
                    grv_hang.Rows(i).Cells(6).Value = dt.Rows(i)("gia")
                    grv_hang.Rows(i).Cells(7).Value = dt.Rows(i)("giasi")
                    grv_hang.Rows(i).Cells(8).Value = dt.Rows(i)("soluong")
                    grv_hang.Rows(i).Cells(9).Value = dt.Rows(i)("nhom")
                    grv_hang.Rows(i).Cells(10).Value = dt.Rows(i)("gia_mv").ToString
                    grv_hang.Rows(i).Cells(11).Value = dt.Rows(i)("ct").ToString
                Next
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub cb_nhom_set_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_nhom_set.SelectedValueChanged
        Try
            ' The group text "Tất cả" lists every item of the company; any other group filters on
            ' nhom, using the combo's SelectedValue. The chain filter is appended in both cases.
            If cb_nhom_set.Text = "Tất cả" Then
                sqlStrhang = "Select * from hang where ms_company=@ms_company"
            Else
                sqlStrhang = "Select * from hang where nhom=@nhom and ms_company=@ms_company"
            End If
            sqlStrhang = sqlStrhang + " and ms_chuoi=@ms_chuoi"
            Load_hang()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked grv_hang row into the editors and switches to change mode. A row whose
    ''' first cell is empty leaves the form as it is, and a row whose cells are unset throws inside
    ''' Try and is ignored.
    ''' </summary>
    Private Sub grv_hang_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_hang.MouseClick
        Dim varrow As Integer = Me.grv_hang.CurrentRow.Index
        Try
            tx_code_hang.Text = varrow
            If Me.grv_hang.Rows(varrow).Cells(0).Value.ToString <> "" Then

                Me.lbl_ms_hang.Text = Me.grv_hang.Rows(varrow).Cells(0).Value.ToString
                Me.tx_select.Text = Me.grv_hang.Rows(varrow).Cells(1).Value.ToString
                ' cb_ct is set before tx_soluong and tx_gia_mv because its SelectedIndexChanged
                ' handler resets those two boxes; the row's own values, written further down, are
                ' the ones that remain.
                If grv_hang.Rows(varrow).Cells(11).Value.ToString = "1" Then
                    cb_ct.SelectedIndex = grv_hang.Rows(varrow).Cells(11).Value.ToString
                Else
                    cb_ct.SelectedIndex = 0
                End If
                ' lbl_ms_hang was set just above, and Load_ct queries congthuc by it.
                If cb_ct.SelectedIndex = 1 Then
                    Me.Width = 914
                    Load_ct()
                Else
                    Me.Width = 596
                End If
                Me.tx_code_hang.Text = Me.grv_hang.Rows(varrow).Cells(3).Value.ToString
                Me.tx_code.Text = Me.grv_hang.Rows(varrow).Cells(4).Value.ToString
                Me.tx_dvt.Text = Me.grv_hang.Rows(varrow).Cells(5).Value.ToString
                Me.tx_gia.Text = Me.grv_hang.Rows(varrow).Cells(6).Value.ToString
                Me.tx_giasi.Text = Me.grv_hang.Rows(varrow).Cells(7).Value.ToString
                Me.tx_soluong.Text = Me.grv_hang.Rows(varrow).Cells(8).Value.ToString
                Me.tx_gia_mv.Text = Me.grv_hang.Rows(varrow).Cells(10).Value.ToString


                bt_add.Enabled = False
                Me.AcceptButton = bt_change
                ' Set explicitly because tx_code_TextChanged only updates num_add_code while
                ' bolen_added_code is False.
                num_add_code = Me.tx_code.Text.Length

                'tim va load anh 
                If FileIO.FileSystem.FileExists(Me.grv_hang.Rows(varrow).Cells(2).Value.ToString) Then
                    Me.pb_logo.Load(Me.grv_hang.Rows(varrow).Cells(2).Value.ToString)
                    Me.pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    pb_logo.ImageLocation = ""
                End If

                ' Done last because it raises SelectedValueChanged and reloads grv_hang under the
                ' item's group.
                Me.cb_nhom_set.SelectedValue = Me.grv_hang.Rows(varrow).Cells(9).Value.ToString
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same trimming as bt_add_Click, then a confirmation. The duplicate check ignores the row
    ''' being edited.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click

        Try
            If bolen_added_code = True And num_add_code <> 0 And tx_code.Text.Length > num_add_code Then
                Me.tx_code.Text = tx_code.Text.Substring(num_add_code, tx_code.Text.Length - num_add_code)
            End If
            If MsgBox("Bạn chắc chắn muốn thay đổi?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
                ' On a hit, check_hang_for_change has loaded the conflicting item into the
                ' editors, including lbl_ms_hang, so the form now points at that other item.
                If check_hang_for_change() = True Then
                    bolen_added_code = True
                    MessageBox.Show("Mã SP dịch vụ này đã có.")
                    Exit Sub
                Else
                    ' Lets tx_code_TextChanged track the code length again.
                    bolen_added_code = False
                End If

                If Me.tx_select.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên SP dịch vụ.")
                    Exit Sub
                End If
                If Me.tx_dvt.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên đơn vị.")
                    Exit Sub
                End If
                If tx_gia.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập giá SP dịch vụ.")
                    Exit Sub
                End If
                If chang_hang() = True Then
                    MessageBox.Show("Thay đổi thành công.")
                    Load_hang()
                Else
                    MessageBox.Show("Thay đổi thất bại.")
                End If
            Else
                bolen_added_code = False
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Like check_hang, but it skips the row keyed by lbl_ms_hang. For example, renaming item 15
    ''' while keeping its barcode finds only row 15, which is excluded, so there is no conflict.
    ''' </summary>
    Public Function check_hang_for_change() As Boolean
        If Me.tx_code.Text = "" Then
            Return False
        End If
        Me.sqlStr = "Select * from hang where code=@code and ms <> @ms and ms_company=@ms_company"
        Me.sqlStr = sqlStr + " and ms_chuoi=@ms_chuoi"

        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@code", tx_code.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_hang.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Me.dt.Clear()
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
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
                tx_gia.Text = dt.Rows(0)("gia")
                tx_giasi.Text = dt.Rows(0)("giasi")
                tx_soluong.Text = dt.Rows(0)("soluong")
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
    ''' Updates the row keyed by lbl_ms_hang with the editor values; ms_company and ms_chuoi are not
    ''' in the SET list and stay as they are. Texts are converted as in add_new. The function
    ''' returns False when no row matched or when an error was swallowed.
    ''' </summary>
    Public Function chang_hang() As Boolean
        Dim gia_mv As Double = 0 'gia mua vao cua sp
        Dim gia As Double
        Dim giasi As Double = 0
        gia = 0
        Dim string_images As String
        If Me.pb_logo.ImageLocation = "" Then
            string_images = ""
        Else
            string_images = pb_logo.ImageLocation.ToString
        End If

        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlCmd.Connection = Me.sqlCnn
        Try
            gia = Format(Me.tx_gia.Text)
            If Me.tx_giasi.Text <> "" Then
                giasi = Format(Me.tx_giasi.Text)
            End If
            If Me.tx_gia_mv.Text <> "" Then
                gia_mv = Format(Me.tx_gia_mv.Text)
            End If

            Dim soluong As Double = 0
            soluong = Format(Me.tx_soluong.Text)
            Me.sqlCnn.Open()

            Me.sqlStr = "Update hang set "
            Me.sqlStr = sqlStr + "name=@name,"
            Me.sqlStr = sqlStr + "images=@images,"
            Me.sqlStr = sqlStr + "code_hang=@code_hang,"
            Me.sqlStr = sqlStr + "code=@code,"
            Me.sqlStr = sqlStr + "dvt=@dvt,"
            Me.sqlStr = sqlStr + "gia=@gia,giasi=@giasi,"
            Me.sqlStr = sqlStr + "soluong=@soluong,"
            Me.sqlStr = sqlStr + "nhom=@nhom,"
            Me.sqlStr = sqlStr + "gia_mv=@gia_mv,ct=@ct "
            Me.sqlStr = sqlStr + "where ms=@ms"


            Me.sqlCmd.CommandText = Me.sqlStr
            Me.sqlCmd.CommandType = CommandType.Text
            Me.sqlCmd.Parameters.Clear()
            Me.sqlCmd.Parameters.AddWithValue("@name", Me.tx_select.Text)
            Me.sqlCmd.Parameters.AddWithValue("@images", string_images)
            Me.sqlCmd.Parameters.AddWithValue("@code_hang", Me.tx_code_hang.Text)
            Me.sqlCmd.Parameters.AddWithValue("@code", Me.tx_code.Text)
            Me.sqlCmd.Parameters.AddWithValue("@dvt", Me.tx_dvt.Text)
            Me.sqlCmd.Parameters.AddWithValue("@gia", CStr(gia))
            Me.sqlCmd.Parameters.AddWithValue("@giasi", CStr(giasi))
            Me.sqlCmd.Parameters.AddWithValue("@soluong", CStr(soluong))
            Me.sqlCmd.Parameters.AddWithValue("@nhom", Convert.ToString(cb_nhom_set.SelectedValue))
            Me.sqlCmd.Parameters.AddWithValue("@gia_mv", CStr(gia_mv))
            Me.sqlCmd.Parameters.AddWithValue("@ct", CStr(cb_ct.SelectedIndex))
            Me.sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_hang.Text)

            Dim n As Integer = Me.sqlCmd.ExecuteNonQuery()
            If n > 0 Then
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
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        ' Asks for confirmation, and reloads grv_hang only when a row was actually deleted.
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ SP dịch vụ này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then

            If remove_hang() = True Then
                MessageBox.Show("Gỡ bỏ SP dịch vụ thành công.")
                Load_hang()
            Else
                MessageBox.Show("Gỡ bỏ SP dịch vụ thất bại.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the hang row keyed by lbl_ms_hang. Until a row is clicked or a barcode matched, that
    ''' label holds its designer text "ms", and after an add or bt_nhap_lai it is empty. Errors are
    ''' swallowed, and the function returns False.
    ''' </summary>
    Public Function remove_hang() As Boolean
        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlCmd.Connection = Me.sqlCnn
        Try
            Me.sqlCnn.Open()
            Me.sqlStr = "Delete from hang "
            Me.sqlStr = sqlStr + "where ms=@ms"
            Me.sqlCmd.CommandText = Me.sqlStr
            Me.sqlCmd.CommandType = CommandType.Text
            Me.sqlCmd.Parameters.Clear()
            Me.sqlCmd.Parameters.AddWithValue("@ms", Me.lbl_ms_hang.Text)
            Dim n As Integer = Me.sqlCmd.ExecuteNonQuery()
            If n > 0 Then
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
        ' Closing this form raises FormClosed, which starts the QL_ban_hang timer.
        Hang_excel.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the form to add mode. Clearing tx_code resets the barcode counters through
    ''' tx_code_TextChanged, while unit, prices, quantity, group and cb_ct keep their values.
    ''' </summary>
    Private Sub bt_nhap_lai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_nhap_lai.Click
        Me.Width = 596
        tx_select.Clear()
        pb_logo.ImageLocation = ""
        tx_code_hang.Clear()
        tx_code.Clear()
        lbl_ms_hang.Text = ""
        bt_add.Enabled = True
        Me.AcceptButton = bt_add
    End Sub

    ''' <summary>
    ''' For example, typing "893" while bolen_added_code is False leaves num_add_code at 3. While it
    ''' is True, only emptying the box matters, and that resets both fields.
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

    Private Sub tx_giasi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_giasi.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ","c Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The chosen path ends up in pb_logo.ImageLocation, which add_new and chang_hang save.
    ''' </summary>
    Private Sub bt_up_ima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_up_ima.Click
        Dim sf As New OpenFileDialog
        sf.Filter = "Loại file (*.jpg *.png *.gif *.bmp) |*.jpg; *.png; *.gif; *.bmp|All Files(*.*) |*.*"
        If sf.ShowDialog = Windows.Forms.DialogResult.OK Then
            If sf.FileName <> "" Then
                Me.pb_logo.Load(sf.FileName)
                Me.pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills gr_nguyenlieu with the ingredients of the company and chain (cells ms, name, dvt),
    ''' using the same row-count pattern as Load_hang. It runs once, from Load.
    ''' </summary>
    Private Sub Load_nl()
        Me.sqlStr = "Select * from nguyenlieu where ms_company=@ms_company"
        Me.sqlStr = sqlStr + " and ms_chuoi=@ms_chuoi"
        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Me.gr_nguyenlieu.Rows.Clear()
        Me.dt.Clear()
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        Me.gr_nguyenlieu.Rows.Add()
                    End If
                    Me.gr_nguyenlieu.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    Me.gr_nguyenlieu.Rows(i).Cells(1).Value = dt.Rows(i)("name")
                    Me.gr_nguyenlieu.Rows(i).Cells(2).Value = dt.Rows(i)("dvt")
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
    ''' Selects an ingredient. lbl_row_nl keeps its grid row so that bt_add_ct can read the unit
    ''' from it.
    ''' </summary>
    Private Sub gr_nguyenlieu_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_nguyenlieu.MouseClick
        Try
            Dim var_row As Integer = Me.gr_nguyenlieu.CurrentRow.Index
            If Me.gr_nguyenlieu.Rows(var_row).Cells(0).Value.ToString <> "" Then
                Me.lbl_ms_nl.Text = Me.gr_nguyenlieu.Rows(var_row).Cells(0).Value.ToString
                Me.lbl_nl.Text = Me.gr_nguyenlieu.Rows(var_row).Cells(1).Value.ToString
                Me.lbl_row_nl.Text = var_row
                Dim bollen As Boolean = False 'xem sp nay da co trong cong thuc chua
                ' Looks for the ingredient in the item's recipe by matching gr_ct cell 3 (msnl).
                ' On a match, that line is loaded so that change and remove act on it; otherwise
                ' only add is enabled. If several lines match, the last one wins.
                If Me.gr_ct.Rows.Count > 0 Then
                    For i = 0 To Me.gr_ct.Rows.Count - 1
                        If Me.lbl_ms_nl.Text = Me.gr_ct.Rows(i).Cells(3).Value.ToString Then
                            Me.lbl_ms_nl_ct.Text = Me.gr_ct.Rows(i).Cells(0).Value.ToString
                            Me.lbl_nl.Text = Me.gr_ct.Rows(i).Cells(1).Value.ToString
                            Me.tx_slnl.Text = Me.gr_ct.Rows(i).Cells(2).Value.ToString
                            Me.lbl_row_nl_ct.Text = i
                            bollen = True
                        End If
                    Next
                End If
                If bollen = True Then
                    bt_add_ct.Enabled = False
                    bt_change_ct.Enabled = True
                    bt_remove_ct.Enabled = True
                Else
                    bt_add_ct.Enabled = True
                    bt_change_ct.Enabled = False
                    bt_remove_ct.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tx_slnl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_slnl.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            ' Same filter as the price boxes, but a dot is also accepted for ingredient
            ' quantities.
            If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ","c And e.KeyChar <> "."c Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts a congthuc line linking the current item (lbl_ms_hang) with the selected ingredient.
    ''' The unit comes from gr_nguyenlieu at row lbl_row_nl, so an ingredient must have been clicked
    ''' first; otherwise CInt on that label throws and the catch drops the insert.
    ''' </summary>
    Private Sub bt_add_ct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_ct.Click
        If Me.tx_slnl.Text.Length < 1 Then
            MessageBox.Show("Vui lòng nhập số lượng nguyên liệu.")
            Me.tx_slnl.Focus()
        Else
            Me.sqlCnn = New SqlConnection(sqlconec)
            Me.sqlCmd.Connection = Me.sqlCnn
            Try
                Dim soluong As Double = Format(Me.tx_slnl.Text)
                Me.sqlCnn.Open()
                Me.sqlStr = "Insert into congthuc (mshang,msnl,namenl,soluongnl,donvi)"
                Me.sqlStr = sqlStr + "Values (@mshang,"
                Me.sqlStr = sqlStr + "@msnl,@namenl,"
                Me.sqlStr = sqlStr + "@soluongnl,"
                Me.sqlStr = sqlStr + "@donvi)"

                Me.sqlCmd.CommandText = Me.sqlStr
                Me.sqlCmd.CommandType = CommandType.Text
                Me.sqlCmd.Parameters.Clear()
                Me.sqlCmd.Parameters.AddWithValue("@mshang", Me.lbl_ms_hang.Text)
                Me.sqlCmd.Parameters.AddWithValue("@msnl", Me.lbl_ms_nl.Text)
                Me.sqlCmd.Parameters.AddWithValue("@namenl", Me.lbl_nl.Text)
                Me.sqlCmd.Parameters.AddWithValue("@soluongnl", CStr(soluong))
                Me.sqlCmd.Parameters.AddWithValue("@donvi", Me.gr_nguyenlieu.Rows(CInt(Me.lbl_row_nl.Text)).Cells(2).Value.ToString)

                Dim n As Integer = Me.sqlCmd.ExecuteNonQuery()
                If n > 0 Then
                    Me.Load_ct()
                End If
            Catch ex As Exception

            Finally
                sqlCnn.Close()
                sqlCmd.Dispose()
                sqlAdap.Dispose()
                dt.Dispose()
                sqlCnn.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lists the congthuc lines of lbl_ms_hang into gr_ct. Cell 0 is the line's own key and cell 3
    ''' the ingredient key that gr_nguyenlieu_MouseClick compares against.
    ''' </summary>
    Private Sub Load_ct()


        Me.sqlStr = "Select ms,namenl,soluongnl,msnl from congthuc where mshang=@mshang"
        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Me.sqlAdap.SelectCommand.Parameters.AddWithValue("@mshang", Me.lbl_ms_hang.Text)
        Me.gr_ct.Rows.Clear()
        Me.dt.Clear()
        Try
            Me.sqlCnn.Open()
            Me.sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        Me.gr_ct.Rows.Add()
                    End If
                    Me.gr_ct.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    Me.gr_ct.Rows(i).Cells(1).Value = dt.Rows(i)("namenl")
                    Me.gr_ct.Rows(i).Cells(2).Value = dt.Rows(i)("soluongnl")
                    Me.gr_ct.Rows(i).Cells(3).Value = dt.Rows(i)("msnl")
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
    ''' lbl_ms_nl_ct becomes the congthuc key that bt_change_ct and bt_remove_ct act on.
    ''' </summary>
    Private Sub gr_ct_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_ct.MouseClick
        Try
            Dim var_row As Integer = Me.gr_ct.CurrentRow.Index
            If Me.gr_ct.Rows(var_row).Cells(0).Value.ToString <> "" Then
                Me.lbl_ms_nl_ct.Text = Me.gr_ct.Rows(var_row).Cells(0).Value.ToString
                Me.lbl_nl.Text = Me.gr_ct.Rows(var_row).Cells(1).Value.ToString
                Me.tx_slnl.Text = Me.gr_ct.Rows(var_row).Cells(2).Value.ToString
                Me.lbl_row_nl_ct.Text = var_row
                bt_add_ct.Enabled = False
                bt_change_ct.Enabled = True
                bt_remove_ct.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changes only the quantity of line lbl_ms_nl_ct. The text is converted as in add_new, and the
    ''' grid is reloaded only when a row was updated.
    ''' </summary>
    Private Sub bt_change_ct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change_ct.Click
        If Me.tx_slnl.Text.Length < 1 Then
            MessageBox.Show("Vui lòng nhập số lượng nguyên liệu.")
            Me.tx_slnl.Focus()
        Else
            Me.sqlCnn = New SqlConnection(sqlconec)
            Me.sqlCmd.Connection = Me.sqlCnn
            Try
                Dim soluong As Double = Format(Me.tx_slnl.Text)
                Me.sqlCnn.Open()
                Me.sqlStr = "Update congthuc set soluongnl=@soluongnl"
                Me.sqlStr = sqlStr + " where ms=@ms"
                Me.sqlCmd.CommandText = Me.sqlStr
                Me.sqlCmd.CommandType = CommandType.Text
                Me.sqlCmd.Parameters.Clear()
                Me.sqlCmd.Parameters.AddWithValue("@soluongnl", CStr(soluong))
                Me.sqlCmd.Parameters.AddWithValue("@ms", Me.lbl_ms_nl_ct.Text)

                Dim n As Integer = Me.sqlCmd.ExecuteNonQuery()
                If n > 0 Then
                    Me.Load_ct()
                End If
            Catch ex As Exception

            Finally
                sqlCnn.Close()
                sqlCmd.Dispose()
                sqlAdap.Dispose()
                dt.Dispose()
                sqlCnn.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes line lbl_ms_nl_ct without asking for confirmation, then reloads gr_ct.
    ''' </summary>
    Private Sub bt_remove_ct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove_ct.Click
        Me.sqlCnn = New SqlConnection(sqlconec)
        Me.sqlCmd.Connection = Me.sqlCnn
        Try
            Me.sqlCnn.Open()
            Me.sqlStr = "Delete from congthuc "
            Me.sqlStr = sqlStr + "where ms=@ms"
            Me.sqlCmd.CommandText = Me.sqlStr
            Me.sqlCmd.CommandType = CommandType.Text
            Me.sqlCmd.Parameters.Clear()
            Me.sqlCmd.Parameters.AddWithValue("@ms", Me.lbl_ms_nl_ct.Text)
            Dim n As Integer = Me.sqlCmd.ExecuteNonQuery()
            If n > 0 Then
                Me.Load_ct()
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub cb_ct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ct.SelectedIndexChanged
        ' Index 0 is a plain item with an editable purchase price (default 0) and stock (default
        ' 10000). Index 1 forces both to 0 and locks them.
        If cb_ct.SelectedIndex = 0 Then
            Me.tx_gia_mv.Text = "0"
            Me.tx_soluong.Text = "10000"
            Me.tx_gia_mv.Enabled = True
            Me.tx_soluong.Enabled = True
        Else
            Me.tx_gia_mv.Text = "0"
            Me.tx_soluong.Text = "0"
            Me.tx_gia_mv.Enabled = False
            Me.tx_soluong.Enabled = False
        End If
    End Sub

    Private Sub Tao_hang_moi_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing restarts the same timer as closing the form.
        If Me.WindowState = FormWindowState.Minimized Then
            QL_ban_hang.ti_load_hang.Start()
        End If
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
End Class
