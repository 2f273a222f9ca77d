' Maintains room types (kindphong rows) for one company and branch. On load it reads the
' connection string and the company and branch codes from Form1, binds the branch combo, then
' fills the grid with that branch's room types. Clicking a grid row copies its values into the
' edit boxes and switches the buttons to edit mode, where change and remove act on the code held
' in lbl_ms_lp; bt_recreat switches back to create mode. add_new, chang_info and remove_lp each
' open a new connection on the shared sqlCmd and report success as a Boolean, and their callers
' reload the grid only when it is True. Closing or minimizing the form calls Start on
' QL_ban_hang.ti_load_kindphong.
Imports System.Data.SqlClient
Public Class Kindphong

    ''' <summary>
    ''' Shared by every database method below. Each method replaces sqlCnn, and sqlAdap where it
    ''' reads, before use, and sqlCmd has its parameters cleared before each command.
    ''' </summary>
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Holds the rows last read by Load_kind_phong, which clears it before each fill so rows from
    ''' earlier reloads don't pile up.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Connection string copied from Form1.tx_sql in Kindphong_Load. Every method opens a new
    ''' SqlConnection from it, so it must be set before any of them runs.
    ''' </summary>
    Dim sqlconec As String
    Dim ti_batdau As Date
    Dim ti_ketthuc As Date
    ''' <summary>
    ''' Closing and minimizing take the same step, so QL_ban_hang.ti_load_kindphong is started
    ''' whichever way the user leaves this form.
    ''' </summary>
    Private Sub Kindphong_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        QL_ban_hang.ti_load_kindphong.Start()
    End Sub

    Private Sub Kindphong_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only minimizing counts here; maximizing or restoring also raises Resize but starts
        ' nothing.
        If Me.WindowState = FormWindowState.Minimized Then
            QL_ban_hang.ti_load_kindphong.Start()
        End If
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binds cb_chuoi to the info_company rows of the current company, showing name1 and yielding
    ''' ms as SelectedValue. When Form1.tx_admin_login holds "2", every row of the company is
    ''' listed; any other value adds the ms filter, so only the branch in Form1.tx_ms_chuoi appears.
    ''' An exception is caught and ignored, which leaves the combo as it was.
    ''' </summary>
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        If Form1.tx_admin_login.Text <> "2" Then
            sqlStr = sqlStr & " and ms=@ms"
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Must match the condition above. The parameter is added only when the SQL text contains
        ' @ms; otherwise the command would refer to an undeclared variable.
        If Form1.tx_admin_login.Text <> "2" Then
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        End If
        Dim ds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            ' Setting DataSource can raise SelectedIndexChanged, which calls Load_kind_phong.
            ' Kindphong_Load still calls it again afterwards, once ValueMember is set, so the grid
            ' is filtered by the branch code.
            cb_chuoi.DataSource = ds.Tables(0)
            cb_chuoi.ValueMember = "ms"
            cb_chuoi.DisplayMember = "name1"

        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid with the room types of the company and the branch picked in cb_chuoi. With
    ''' no selection in cb_chuoi the branch is read as "" and the grid is left empty.
    ''' </summary>
    Private Sub Load_kind_phong()
        sqlStr = "Select * from kindphong where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"
        ' Convert.ToString turns a missing selection into "" instead of throwing, unlike the
        ' SelectedValue.ToString calls in add_new and chang_info.
        Dim msChuoi As String = Convert.ToString(cb_chuoi.SelectedValue)
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        ' The grid and dt are both emptied before the query, so a failed query or zero rows leaves
        ' the grid blank rather than still showing another branch's types.
        gr_kindphong.Rows.Clear()
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    ' The loop adds one row fewer than there are records but still writes up to
                    ' index Rows.Count - 1, so the last record goes into the row the grid keeps
                    ' after Rows.Clear. For 3 records, 2 rows are added and indices 0, 1 and 2 are
                    ' filled.
                    If i <> dt.Rows.Count - 1 Then
                        gr_kindphong.Rows.Add()
                    End If
                    ' The column order here (code, name, five gio/phut pairs, four gia prices,
                    ' company, branch) is the one gr_kindphong_MouseClick reads back by index, so
                    ' the two must change together.
                    gr_kindphong.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    gr_kindphong.Rows(i).Cells(1).Value = dt.Rows(i).Item("namelp")
                    gr_kindphong.Rows(i).Cells(2).Value = dt.Rows(i).Item("gio1")
                    gr_kindphong.Rows(i).Cells(3).Value = dt.Rows(i).Item("phut1")
                    gr_kindphong.Rows(i).Cells(4).Value = dt.Rows(i).Item("gio2")
                    gr_kindphong.Rows(i).Cells(5).Value = dt.Rows(i).Item("phut2")
                    gr_kindphong.Rows(i).Cells(6).Value = dt.Rows(i).Item("gio3")
                    gr_kindphong.Rows(i).Cells(7).Value = dt.Rows(i).Item("phut3")
                    gr_kindphong.Rows(i).Cells(8).Value = dt.Rows(i).Item("gio4")
                    gr_kindphong.Rows(i).Cells(9).Value = dt.Rows(i).Item("phut4")
                    gr_kindphong.Rows(i).Cells(10).Value = dt.Rows(i).Item("gio5")
                    gr_kindphong.Rows(i).Cells(11).Value = dt.Rows(i).Item("phut5")
                    gr_kindphong.Rows(i).Cells(12).Value = dt.Rows(i).Item("gia1")
                    gr_kindphong.Rows(i).Cells(13).Value = dt.Rows(i).Item("gia2")
                    gr_kindphong.Rows(i).Cells(14).Value = dt.Rows(i).Item("gia3")
                    gr_kindphong.Rows(i).Cells(15).Value = dt.Rows(i).Item("gia4")
                    gr_kindphong.Rows(i).Cells(16).Value = dt.Rows(i).Item("ms_company")
                    gr_kindphong.Rows(i).Cells(17).Value = dt.Rows(i).Item("ms_chuoi")

                Next

                ' Runs only when at least one record was loaded; with none, the name box keeps its
                ' text.
                tx_namelp.Clear()
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
   
    ''' <summary>
    ''' Order matters here. sqlconec must be set before load_chuoi and Load_kind_phong run, and the
    ''' branch combo must be bound before the grid reads its SelectedValue.
    ''' </summary>
    Private Sub Kindphong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        load_chuoi()
        Load_kind_phong()

    End Sub
   
    ''' <summary>
    ''' Reloads the grid for the newly chosen branch. This also fires while load_chuoi binds the
    ''' combo.
    ''' </summary>
    Private Sub cb_chuoi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_chuoi.SelectedIndexChanged
        Load_kind_phong()
    End Sub

    ''' <summary>
    ''' Asks for confirmation first, then requires a name of at least two characters. A shorter name
    ''' is cleared and focused without touching the database. The grid is reloaded only when add_new
    ''' reports True.
    ''' </summary>
    Private Sub bt_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_create.Click
        If MsgBox("Bạn chắc chắn muốn tạo loại phòng này?", vbYesNo, "Chú ý!") = vbYes Then
            If tx_namelp.TextLength < 2 Then
                MessageBox.Show("Vui lòng nhập tên loại phòng.")
                tx_namelp.Clear()
                tx_namelp.Focus()
            Else
                Dim kt As Boolean = add_new()
                If kt = True Then
                    MessageBox.Show("Thêm loại phòng mới thành công.")
                    Load_kind_phong()
                Else
                    MessageBox.Show("Thêm loại phòng mới thất bại.")
                End If
            End If
        End If
    End Sub
    Dim kh1, kh2, kh3, kh4 As Integer
    Dim gio1, gio2, gio3, gio4, gio5 As Integer
    Dim phut1, phut2, phut3, phut4, phut5 As Integer
    ''' <summary>
    ''' Reads the five gio/phut pairs and the four gia prices from their boxes, with an empty box
    ''' counting as 0, and inserts a new kindphong row for the current company and the branch in
    ''' cb_chuoi. Returns True when the insert affected a row. Any exception, including non-numeric
    ''' text or no branch selected, is caught, and the function then returns its default value,
    ''' False.
    ''' </summary>
    Function add_new() As Boolean
        Dim kh1, kh2, kh3, kh4 As Integer
        Dim gio1, gio2, gio3, gio4, gio5 As Integer
        Dim phut1, phut2, phut3, phut4, phut5 As Integer
        gio1 = 0 : phut1 = 0
        gio2 = 0 : phut2 = 0
        gio3 = 0 : phut3 = 0
        gio4 = 0 : phut4 = 0
        gio5 = 0 : phut5 = 0
        kh1 = 0 : kh2 = 0
        kh3 = 0 : kh4 = 0
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            If tx_gio1.TextLength > 0 Then
                ' FormatNumber returns a string, and the assignment converts it to Integer. A
                ' fractional value is therefore rounded to a whole number, and text that isn't
                ' numeric throws, which sends control to the Catch.
                gio1 = FormatNumber(tx_gio1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut1.TextLength > 0 Then
                phut1 = FormatNumber(tx_phut1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio2.TextLength > 0 Then
                gio2 = FormatNumber(tx_gio2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut2.TextLength > 0 Then
                phut2 = FormatNumber(tx_phut2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio3.TextLength > 0 Then
                gio3 = FormatNumber(tx_gio3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut3.TextLength > 0 Then
                phut3 = FormatNumber(tx_phut3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio4.TextLength > 0 Then
                gio4 = FormatNumber(tx_gio4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut4.TextLength > 0 Then
                phut4 = FormatNumber(tx_phut4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio5.TextLength > 0 Then
                gio5 = FormatNumber(tx_gio5.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut5.TextLength > 0 Then
                phut5 = FormatNumber(tx_phut5.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If


            If tx_gia1.TextLength > 0 Then
                kh1 = FormatNumber(tx_gia1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia2.TextLength > 0 Then
                kh2 = FormatNumber(tx_gia2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia3.TextLength > 0 Then
                kh3 = FormatNumber(tx_gia3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia4.TextLength > 0 Then
                kh4 = FormatNumber(tx_gia4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If

            ' The connection opens only after every box is parsed, so a parse failure leaves it
            ' unopened; Finally closes it either way.
            sqlCnn.Open()
            sqlStr = "Insert into kindphong (namelp,gio1,phut1,gio2,phut2,gio3,phut3,gio4,phut4,gio5,phut5,"
            sqlStr = sqlStr & "gia1,gia2,gia3,gia4,"
            sqlStr = sqlStr & "ms_company,ms_chuoi)"
            ' The name is embedded in the SQL text with each single quote doubled, so a name such
            ' as O'Hara is stored as typed.
            sqlStr = sqlStr & "Values (N'" & tx_namelp.Text.Replace("'", "''") & "',"
            sqlStr = sqlStr & "N'" & gio1 & "',N'" & phut1 & "',N'" & gio2 & "',N'" & phut2 & "',N'" & gio3 & "',N'" & phut3 & "',"
            sqlStr = sqlStr & "N'" & gio4 & "',N'" & phut4 & "',N'" & gio5 & "',N'" & phut5 & "',"
            sqlStr = sqlStr & "N'" & kh1 & "',N'" & kh2 & "',N'" & kh3 & "',N'" & kh4 & "',"
            ' Company and branch go in as parameters. Parameters.Clear is needed because sqlCmd is
            ' shared with chang_info and remove_lp and would otherwise still hold their
            ' parameters.
            sqlStr = sqlStr & "@ms_company,@ms_chuoi)"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' SelectedValue.ToString throws when no branch is selected; the Catch then makes the
            ' function return False.
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim Rows As Integer = sqlCmd.ExecuteNonQuery

            If Rows > 0 Then
                add_new = True
            Else
                add_new = False
            End If
        Catch ex As Exception
        Finally
            ' Runs on success and on failure alike. Later calls create a new sqlCnn and set
            ' sqlCmd.Connection again before using them.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Copies the clicked row into the edit boxes and switches the buttons to edit mode: create is
    ''' turned off, and change, remove and recreate are turned on. lbl_ms_lp receives the row's
    ''' code, which chang_info and remove_lp use as their key. Clicking a row whose cells hold no
    ''' value, such as the grid's blank row, throws inside the Try and is ignored, so nothing
    ''' changes.
    ''' </summary>
    Private Sub gr_kindphong_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_kindphong.MouseClick
        Try
            Dim p As Integer = gr_kindphong.CurrentRow.Index
            If gr_kindphong.Rows(p).Cells(0).Value.ToString <> "" Then
                lbl_ms_lp.Text = gr_kindphong.Rows(p).Cells(0).Value.ToString
                tx_namelp.Text = gr_kindphong.Rows(p).Cells(1).Value.ToString
                tx_gio1.Text = gr_kindphong.Rows(p).Cells(2).Value.ToString
                tx_phut1.Text = gr_kindphong.Rows(p).Cells(3).Value.ToString
                tx_gio2.Text = gr_kindphong.Rows(p).Cells(4).Value.ToString
                tx_phut2.Text = gr_kindphong.Rows(p).Cells(5).Value.ToString
                tx_gio3.Text = gr_kindphong.Rows(p).Cells(6).Value.ToString
                tx_phut3.Text = gr_kindphong.Rows(p).Cells(7).Value.ToString
                tx_gio4.Text = gr_kindphong.Rows(p).Cells(8).Value.ToString
                tx_phut4.Text = gr_kindphong.Rows(p).Cells(9).Value.ToString
                tx_gio5.Text = gr_kindphong.Rows(p).Cells(10).Value.ToString
                tx_phut5.Text = gr_kindphong.Rows(p).Cells(11).Value.ToString
                tx_gia1.Text = gr_kindphong.Rows(p).Cells(12).Value.ToString
                tx_gia2.Text = gr_kindphong.Rows(p).Cells(13).Value.ToString
                tx_gia3.Text = gr_kindphong.Rows(p).Cells(14).Value.ToString
                tx_gia4.Text = gr_kindphong.Rows(p).Cells(15).Value.ToString
                ' The mirror boxes for periods 2 to 4 are also set here, matching what the
                ' TextChanged handlers below do when the source boxes change.
                tx_gio22.Text = tx_gio2.Text
                tx_phut22.Text = tx_phut2.Text
                tx_gio33.Text = tx_gio3.Text
                tx_phut33.Text = tx_phut33.Text
                tx_gio44.Text = tx_gio4.Text
                tx_phut44.Text = tx_phut4.Text

                bt_create.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
                bt_recreat.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the same confirmation and two-character name check as bt_create_Click, but calls
    ''' chang_info on the row identified by lbl_ms_lp.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi loại phòng này?", vbYesNo, "Chú ý!") = vbYes Then
            If tx_namelp.Text.Length < 2 Then
                MessageBox.Show("Tên loại phòng quá ngắn.")
                tx_namelp.Clear()
                tx_namelp.Focus()
            Else
                Dim kt As Boolean = chang_info()
                If kt = True Then
                    MessageBox.Show("Thay đổi loại phòng thành công.")
                    Load_kind_phong()
                Else
                    MessageBox.Show("Thay đổi loại phòng thất bại.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Parses the boxes exactly as add_new does, then updates the kindphong row whose ms equals
    ''' lbl_ms_lp. It sets the name, every period and every price, and also sets ms_chuoi to the
    ''' branch now in cb_chuoi, so switching the combo before saving moves the row to that branch.
    ''' Returns True only when a row matched; an unknown code gives 0 rows and False, as does any
    ''' caught exception.
    ''' </summary>
    Function chang_info() As Boolean
        Dim kh1, kh2, kh3, kh4 As Integer
        Dim gio1, gio2, gio3, gio4, gio5 As Integer
        Dim phut1, phut2, phut3, phut4, phut5 As Integer
        gio1 = 0 : phut1 = 0
        gio2 = 0 : phut2 = 0
        gio3 = 0 : phut3 = 0
        gio4 = 0 : phut4 = 0
        gio5 = 0 : phut5 = 0
        kh1 = 0 : kh2 = 0
        kh3 = 0 : kh4 = 0
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            If tx_gio1.TextLength > 0 Then
                gio1 = FormatNumber(tx_gio1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut1.TextLength > 0 Then
                phut1 = FormatNumber(tx_phut1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio2.TextLength > 0 Then
                gio2 = FormatNumber(tx_gio2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut2.TextLength > 0 Then
                phut2 = FormatNumber(tx_phut2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio3.TextLength > 0 Then
                gio3 = FormatNumber(tx_gio3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut3.TextLength > 0 Then
                phut3 = FormatNumber(tx_phut3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio4.TextLength > 0 Then
                gio4 = FormatNumber(tx_gio4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut4.TextLength > 0 Then
                phut4 = FormatNumber(tx_phut4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gio5.TextLength > 0 Then
                gio5 = FormatNumber(tx_gio5.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_phut5.TextLength > 0 Then
                phut5 = FormatNumber(tx_phut5.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If


            If tx_gia1.TextLength > 0 Then
                kh1 = FormatNumber(tx_gia1.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia2.TextLength > 0 Then
                kh2 = FormatNumber(tx_gia2.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia3.TextLength > 0 Then
                kh3 = FormatNumber(tx_gia3.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If tx_gia4.TextLength > 0 Then
                kh4 = FormatNumber(tx_gia4.Text, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If

            sqlCnn.Open()
            sqlStr = "Update kindphong set namelp=N'" & tx_namelp.Text.Replace("'", "''") & "',"
            sqlStr = sqlStr & "gio1=N'" & gio1 & "',phut1=N'" & phut1 & "',"
            sqlStr = sqlStr & "gio2=N'" & gio2 & "',phut2=N'" & phut2 & "',"
            sqlStr = sqlStr & "gio3=N'" & gio3 & "',phut3=N'" & phut3 & "',"
            sqlStr = sqlStr & "gio4=N'" & gio4 & "',phut4=N'" & phut4 & "',"
            sqlStr = sqlStr & "gio5=N'" & gio5 & "',phut5=N'" & phut5 & "',"
            sqlStr = sqlStr & "gia1=N'" & kh1 & "',gia2=N'" & kh2 & "',"
            sqlStr = sqlStr & "gia3=N'" & kh3 & "',gia4=N'" & kh4 & "',"
            sqlStr = sqlStr & "ms_chuoi=@ms_chuoi"
            ' Only ms selects the row; the company code is not part of the condition.
            sqlStr = sqlStr & " where ms=@ms"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_lp.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim Rows As Integer = sqlCmd.ExecuteNonQuery

            If Rows > 0 Then
                chang_info = True
            Else
                chang_info = False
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
    ''' After a successful removal the grid is reloaded, but lbl_ms_lp and the buttons stay as they
    ''' were. A second click on remove therefore targets the same code, finds no row and reports
    ''' failure.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ loại phòng này?", vbYesNo, "Chú ý!") = vbYes Then
            Dim kt As Boolean = remove_lp()
            If kt = True Then
                MessageBox.Show("Gỡ bỏ thành công.")
                Load_kind_phong()
            Else
                MessageBox.Show("Gỡ bỏ thất bại.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the kindphong row whose ms equals lbl_ms_lp. Returns True when a row was deleted,
    ''' and False when none matched or when an exception was caught.
    ''' </summary>
    Function remove_lp() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from kindphong "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_lp.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim Rows As Integer = sqlCmd.ExecuteNonQuery
            If Rows > 0 Then
                remove_lp = True
            Else
                remove_lp = False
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
    ''' Returns to create mode. Only the name box is cleared; the period and price boxes keep the
    ''' values of the last clicked row, so a new type starts from those figures unless they are
    ''' edited.
    ''' </summary>
    Private Sub bt_recreat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_recreat.Click
        bt_create.Enabled = True
        bt_change.Enabled = False
        bt_remove.Enabled = False
        bt_recreat.Enabled = False
        tx_namelp.Clear()
    End Sub

    ''' <summary>
    ''' Each handler mirrors a period 2, 3 or 4 hour or minute box into its twin with the doubled
    ''' digit as the text changes; periods 1 and 5 have no twin.
    ''' </summary>
    Private Sub tx_gio2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_gio2.TextChanged
        tx_gio22.Text = tx_gio2.Text
    End Sub
    Private Sub tx_phut2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_phut2.TextChanged
        tx_phut22.Text = tx_phut2.Text
    End Sub

    Private Sub tx_gio3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_gio3.TextChanged
        tx_gio33.Text = tx_gio3.Text
    End Sub

    Private Sub tx_phut3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_phut3.TextChanged
        tx_phut33.Text = tx_phut3.Text
    End Sub

    Private Sub tx_gio4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_gio4.TextChanged
        tx_gio44.Text = tx_gio4.Text
    End Sub

    Private Sub tx_phut4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_phut4.TextChanged
        tx_phut44.Text = tx_phut4.Text
    End Sub
End Class
