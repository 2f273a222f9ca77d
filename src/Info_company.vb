' Lets the user view, edit and add the company profile records (names, tax code, account, bank,
' address, hotline, logo path) stored in info_company for the company code on Form1. Load picks a
' query by Form1's login level, and load_chuoi fills the grid. get_info then copies the row at
' index dong into the edit controls. change_info updates the record shown in lbl_ms. creat_chuoi
' inserts a new record plus its limit_alert and set_print rows. check_limit_number compares the
' account's allowed count with number_creat, which load_chuoi sets, so it must run after a load.
Imports System.Data.SqlClient
Public Class Info_company
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Private sqlconec As String
    ''' <summary>
    ''' Grid row index whose values get_info shows; starts at 0 and changes only on a grid click, so
    ''' a reload keeps showing the same row position.
    ''' </summary>
    Dim dong As Integer = 0
    ''' <summary>
    ''' number_limit is the allowed record count read from taikhoan, and number_creat is the count
    ''' of records loaded by the last successful load_chuoi that returned rows.
    ''' </summary>
    Dim number_limit As Integer = 0
    Dim number_creat As Integer = 0
    ''' <summary>
    ''' Select text chosen in Info_company_Load and reused by every later load_chuoi call.
    ''' </summary>
    Dim sqlStr_load As String = ""

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click

        Me.Close()

    End Sub

    Private Sub Info_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        ' Login level "2" sees every record of the company and gets the create-limit check; any
        ' other level sees only the record matching Form1's current ms and is told it may not
        ' create more.
        If Form1.tx_admin_login.Text = "2" Then
            sqlStr_load = "Select * from info_company where ms_company=@ms_company"
            load_chuoi()
            ' Must follow load_chuoi, because the remaining count is number_limit minus the
            ' number_creat that the load sets.
            check_limit_number()
        Else
            sqlStr_load = "Select * from info_company where ms_company=@ms_company"
            sqlStr_load += " and ms=@ms"
            load_chuoi()
            lbl_alert_number.ForeColor = Color.Red
            lbl_alert_number.Text = "Tài khoản bạn không được quyền tạo thêm chuỗi !"
        End If
    End Sub
    ''' <summary>
    ''' Reads the records for sqlStr_load into a local table, rebuilds the grid from it, then shows
    ''' row dong in the edit controls; exceptions are caught with no message and the grid keeps
    ''' whatever state it reached.
    ''' </summary>
    Private Sub load_chuoi()
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr_load, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Both parameters are always added; only the non-"2" query text refers to @ms.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)

        Dim dt As New DataTable
        Dim n As Integer

        Try

            sqlCnn.Open()
            sqlAdap.Fill(dt)
            grv_chuoi.Rows.Clear()

            If dt.Rows.Count > 0 Then
                ' Add runs for every record except the last, so the last record goes into the one
                ' row that must remain after Rows.Clear. With 3 records, Add runs for n = 0 and 1,
                ' and rows 0 to 2 are then filled.
                For n = 0 To dt.Rows.Count - 1
                    If n <> dt.Rows.Count - 1 Then
                        grv_chuoi.Rows.Add()
                    End If
                    grv_chuoi.Rows(n).Cells(0).Value = dt.Rows(n)("ms")
                    grv_chuoi.Rows(n).Cells(1).Value = dt.Rows(n)("name1")
                    grv_chuoi.Rows(n).Cells(2).Value = dt.Rows(n)("name2")
                    grv_chuoi.Rows(n).Cells(3).Value = dt.Rows(n)("mst")
                    grv_chuoi.Rows(n).Cells(4).Value = dt.Rows(n)("stk")
                    grv_chuoi.Rows(n).Cells(5).Value = dt.Rows(n)("bank")
                    grv_chuoi.Rows(n).Cells(6).Value = dt.Rows(n)("diachi")
                    grv_chuoi.Rows(n).Cells(7).Value = dt.Rows(n)("hotline")
                    grv_chuoi.Rows(n).Cells(8).Value = dt.Rows(n)("logo")
                    grv_chuoi.Rows(n).Cells(9).Value = dt.Rows(n)("ms_company")
                    ' Overwritten each pass, so lbl_md ends up holding the last record's md.
                    lbl_md.Text = dt.Rows(n)("md")
                Next
                ' Runs only when rows came back; with no rows the edit controls keep their
                ' previous values and number_creat is not updated.
                get_info()
                number_creat = dt.Rows.Count
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub
    Private Sub get_info()
        lbl_ms.Text = grv_chuoi.Rows(dong).Cells(0).Value
        tx_name_1.Text = grv_chuoi.Rows(dong).Cells(1).Value
        tx_name_2.Text = grv_chuoi.Rows(dong).Cells(2).Value
        tx_mst.Text = grv_chuoi.Rows(dong).Cells(3).Value
        tx_stk.Text = grv_chuoi.Rows(dong).Cells(4).Value
        tx_bank.Text = grv_chuoi.Rows(dong).Cells(5).Value
        tx_diachi.Text = grv_chuoi.Rows(dong).Cells(6).Value
        tx_hotline.Text = grv_chuoi.Rows(dong).Cells(7).Value
        ' A logo path that exists on disk is loaded and stretched. Otherwise the path is still put
        ' into ImageLocation, so change_info saves the same value back unchanged.
        If FileIO.FileSystem.FileExists(grv_chuoi.Rows(dong).Cells(8).Value.ToString) Then
            pb_logo.Load(grv_chuoi.Rows(dong).Cells(8).Value.ToString)
            pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
        Else
            pb_logo.ImageLocation = grv_chuoi.Rows(dong).Cells(8).Value.ToString
        End If

    End Sub

    Private Sub bt_change_logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change_logo.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Loại file (*.jpg *.png *.gif *.bmp) |*.jpg; *.png; *.gif; *.bmp|All Files(*.*) |*.*"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso OpenFileDialog1.FileName <> "" Then
            ' PictureBox.Load(path) also sets ImageLocation, so the chosen file path is what
            ' change_info or creat_chuoi later writes to the logo column.
            pb_logo.Load(OpenFileDialog1.FileName)
            pb_logo.SizeMode = PictureBoxSizeMode.StretchImage
        End If

    End Sub

    Private Sub bt_changeinfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_changeinfo.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi thông tin này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            ' Checks run only after the user confirms, in the order name, address, hotline. The
            ' first field shorter than 3 characters is cleared and focused, and nothing is saved.
            If tx_name_1.Text.Length < 3 Then
                MessageBox.Show("Tên quá ngắn.")
                tx_name_1.Clear()
                tx_name_1.Focus()
            ElseIf tx_diachi.Text.Length < 3 Then
                MessageBox.Show("Địa chỉ quá ngắn.")
                tx_diachi.Clear()
                tx_diachi.Focus()
            ElseIf tx_hotline.Text.Length < 3 Then
                MessageBox.Show("Hotline quá ngắn.")
                tx_hotline.Clear()
                tx_hotline.Focus()

            Else
                If change_info() = True Then
                    ' Reloads the grid so it shows the saved values; dong is unchanged, so the
                    ' same grid row is shown again.
                    load_chuoi()
                    ' Copies the new values to Form1's header only when the edited record is the
                    ' one Form1 is currently using.
                    If lbl_ms.Text = Form1.tx_ms_chuoi.Text Then
                        Form1.lbl_name1.Text = tx_name_1.Text
                        Form1.lbl_name2.Text = tx_name_2.Text
                        Form1.lbl_mst.Text = tx_mst.Text
                        Form1.lbl_bank.Text = tx_bank.Text
                        Form1.lbl_diachi.Text = tx_diachi.Text
                        Form1.lbl_hotline.Text = tx_hotline.Text
                        ' The logo is copied only when ImageLocation names an existing file.
                        If FileIO.FileSystem.FileExists(pb_logo.ImageLocation.ToString) Then
                            Form1.PictureBox1.Load(pb_logo.ImageLocation)

                        End If

                    End If
                    MessageBox.Show("Thay đổi thông tin thành công.")
                Else
                    MessageBox.Show("Thay đổi thông tin thất bại.")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Updates the info_company row whose ms equals lbl_ms from the edit controls. It returns True
    ''' when at least one row changed and False otherwise. The shared connection, command, adapter
    ''' and dt are closed or disposed in Finally.
    ''' </summary>
    Public Function change_info() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Dim n As Integer
        Try
            sqlCnn.Open()

            sqlStr = "Update info_company set name1=@name1,"
            sqlStr += "name2=@name2,"
            sqlStr += "mst=@mst,"
            sqlStr += "stk=@stk,"
            sqlStr += "bank=@bank,"
            sqlStr += "diachi=@diachi,"
            sqlStr += "hotline=@hotline,"
            sqlStr += "logo=@logo "
            sqlStr += "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            ' sqlCmd is a shared field, so parameters left from an earlier command are cleared
            ' first.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name1", tx_name_1.Text)
            sqlCmd.Parameters.AddWithValue("@name2", tx_name_2.Text)
            sqlCmd.Parameters.AddWithValue("@mst", tx_mst.Text)
            sqlCmd.Parameters.AddWithValue("@stk", tx_stk.Text)
            sqlCmd.Parameters.AddWithValue("@bank", tx_bank.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@hotline", tx_hotline.Text)
            sqlCmd.Parameters.AddWithValue("@logo", pb_logo.ImageLocation)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms.Text)
            n = sqlCmd.ExecuteNonQuery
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
    ''' Selects the clicked row for editing unless its first cell is empty. Any exception, such as a
    ''' Nothing cell value, is ignored and leaves the current selection.
    ''' </summary>
    Private Sub grv_chuoi_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_chuoi.MouseClick
        Try
            Dim mouse As Integer = grv_chuoi.CurrentRow.Index
            If grv_chuoi.Rows(mouse).Cells(0).Value.ToString <> "" Then
                dong = mouse
                get_info()
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads number_chuoi from taikhoan for the company code and enables creation only while it
    ''' exceeds number_creat. For example, a limit of 5 with 3 loaded records shows "2" more
    ''' allowed, and 3 with 3 disables the button. If no row is found or an error occurs, the label
    ''' and button are left unchanged.
    ''' </summary>
    Public Function check_limit_number() As Boolean
        sqlStr = "Select number_chuoi from taikhoan where ms = @ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_company.Text)
        Try
            sqlCnn.Open()
            ' dt is the shared class-level table, so earlier rows are cleared before filling.
            dt.Clear()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then

                ' The string is converted implicitly to Integer on assignment.
                number_limit = dt.Rows(0)("number_chuoi").ToString
                If number_limit > number_creat Then
                    lbl_alert_number.ForeColor = Color.LimeGreen
                    lbl_alert_number.Text = "Được tạo thêm " & number_limit - number_creat & " chuỗi !"
                    bt_creat_chuoi.Enabled = True
                Else
                    lbl_alert_number.ForeColor = Color.Red
                    lbl_alert_number.Text = "Đã hết quyền tạo thêm chuỗi !"
                    bt_creat_chuoi.Enabled = False
                End If

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    Private Sub bt_creat_chuoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_creat_chuoi.Click
        ' On success, the reload sets number_creat to the new count before the limit check
        ' recounts the remaining allowance.
        If creat_chuoi() = True Then
            load_chuoi()

            check_limit_number()
        End If
    End Sub
    ''' <summary>
    ''' Inserts the new record with md set to 1. It then takes the highest ms of this company as the
    ''' new record's key and inserts a limit_alert row and a set_print row keyed by company and that
    ''' ms. It returns True only when the last insert affects a row. An exception shows the error
    ''' text and returns False.
    ''' </summary>
    Public Function creat_chuoi() As Boolean
        Dim ms_chuoi_two As String
        Dim ms_company As String = Form1.tx_ms_company.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Dim n As Integer
        Try
            sqlCnn.Open()
            sqlStr = "Insert into info_company (name1,name2,mst,stk,bank,diachi,hotline,logo,ms_company,md) "
            sqlStr += "Values(@name1,@name2,"
            sqlStr += "@mst,@stk,"
            sqlStr += "@bank,@diachi,"
            sqlStr += "@hotline,@logo,"
            ' The ms column is not supplied here, so its value comes from the database, and the
            ' following select reads it back.
            sqlStr += "@ms_company,1)"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name1", tx_name_1.Text)
            sqlCmd.Parameters.AddWithValue("@name2", tx_name_2.Text)
            sqlCmd.Parameters.AddWithValue("@mst", tx_mst.Text)
            sqlCmd.Parameters.AddWithValue("@stk", tx_stk.Text)
            sqlCmd.Parameters.AddWithValue("@bank", tx_bank.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@hotline", tx_hotline.Text)
            sqlCmd.Parameters.AddWithValue("@logo", pb_logo.ImageLocation)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            n = sqlCmd.ExecuteNonQuery

            If n > 0 Then
                ' The key is found by the highest ms for the company, on the same open connection
                ' right after the insert.
                sqlStr = "Select top 1 ms from info_company where ms_company = @ms_company order by ms desc"
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    ms_chuoi_two = dt.Rows(0)("ms").ToString
                    ' insert limit
                    sqlStr = "Insert limit_alert (limit_full,limit_empty,status,ms_company,ms_chuoi) "
                    sqlStr += "Values(100,5,1,"
                    sqlStr += "@ms_company,@ms_chuoi)"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    ' The shared command is reused for each insert, so clearing the parameters
                    ' stops earlier names from colliding with the new ones.
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms_company", ms_company)
                    sqlCmd.Parameters.AddWithValue("@ms_chuoi", ms_chuoi_two)
                    n = sqlCmd.ExecuteNonQuery
                    If n > 0 Then
                        ' insert set print
                        sqlStr = "Insert set_print (paper,machine,ms_company,ms_chuoi) "
                        sqlStr += "Values(0,2,"
                        sqlStr += "@ms_company,@ms_chuoi)"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@ms_company", ms_company)
                        sqlCmd.Parameters.AddWithValue("@ms_chuoi", ms_chuoi_two)
                        n = sqlCmd.ExecuteNonQuery
                        If n > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' Shown only when the key lookup returns no row after a successful insert.
                    MsgBox("Tạo chuỗi thất bại !", vbOKOnly, "Lỗi !")
                End If
            End If

        Catch ex As Exception
            MsgBox("Tạo chuỗi thất bại !" & vbCrLf & ex.Message, vbOKOnly, "Lỗi !")
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

End Class
