' Lets the user list, create, change and delete the room types (loaiphong rows) of one company and
' chain, reading its connection string, company code, chain code and login flag from Form1. On
' load, load_chuoi fills the chain combo, then Load_kind_phong copies that chain's room types into
' gr_kindphong, column by column. Clicking a grid row copies it into the edit boxes and switches
' the buttons into edit mode, and bt_recreat switches them back to create mode. add_new and
' chang_info parse the boxes the same way, and every write reloads the grid when it succeeds. The
' SQL fields are shared by all these methods, so each one sets its own connection, text and
' parameters before running.
Imports System.Data.SqlClient
Public Class Kind_phong
    ''' <summary>
    ''' Holds the SQL text of whichever query or command ran last; each method rebuilds it from
    ''' scratch before use.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Replaced with a fresh SqlConnection at the start of every database method and disposed in
    ''' that method's Finally, so no connection lives between calls.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    ''' <summary>
    ''' One command object shared by add_new, chang_info and remove_lp; each of them calls
    ''' Parameters.Clear first so parameters from the previous command do not carry over.
    ''' </summary>
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Reused by Load_kind_phong, which clears it before each Fill so rows from an earlier chain
    ''' are not appended to the new result.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Connection string copied from Form1.tx_sql when the form loads; every connection in this
    ''' form is built from it.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' Starts QL_ban_hang.ti_load_kindphong when this form closes; what the timer does on tick is
    ''' handled by QL_ban_hang.
    ''' </summary>
    Private Sub Kind_phong_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        QL_ban_hang.ti_load_kindphong.Start() 'ket thuc loai phong
    End Sub
    ''' <summary>
    ''' Minimizing starts the same QL_ban_hang timer that closing does.
    ''' </summary>
    Private Sub Kind_phong_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            QL_ban_hang.ti_load_kindphong.Start()
        End If
    End Sub
    ''' <summary>
    ''' The order matters: sqlconec must be set before either query runs, and the chain combo must
    ''' be filled before Load_kind_phong reads its SelectedValue as the chain filter.
    ''' </summary>
    Private Sub Kind_phong_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text()
        load_chuoi()
        Load_kind_phong()
        ' Selecting index 0 raises cb_check_in_out_SelectedIndexChanged, which disables the early
        ' and late fee boxes and the time combo until another option is chosen.
        cb_check_in_out.SelectedIndex = 0
        cb_gio_in_out.SelectedIndex = 0
    End Sub
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills cb_chuoi with the chains of the logged-in company, keeping ms as the value and name1
    ''' as the text shown.
    ''' </summary>
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        ' When Form1.tx_admin_login holds "2", every chain of the company is listed; any other
        ' value restricts the list to the chain in Form1.tx_ms_chuoi.
        If Form1.tx_admin_login.Text <> "2" Then
            sqlStr = sqlStr & " and ms=@ms"
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' @ms is always added, but SQL Server only uses it when the "and ms=@ms" clause was
        ' appended above.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        Dim dts As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dts)
            ' Binding the table can raise cb_chuoi_SelectedIndexChanged, so Load_kind_phong may
            ' run from here as well as from the Load handler.
            cb_chuoi.DataSource = dts.Tables(0)
            cb_chuoi.ValueMember = "ms"
            cb_chuoi.DisplayMember = "name1"
        Catch ex As Exception
            ' On a failed query the user sees the message and the combo stays unbound, so
            ' Load_kind_phong then filters by an empty chain code.
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub cb_chuoi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_chuoi.SelectedIndexChanged
        Load_kind_phong()
    End Sub
    ''' <summary>
    ''' Reloads gr_kindphong with every room type whose company and chain match Form1.tx_ms_company
    ''' and the chain selected in cb_chuoi.
    ''' </summary>
    Private Sub Load_kind_phong()
        sqlStr = "Select * from loaiphong where ms_company=@ms_company"
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Convert.ToString turns a Nothing SelectedValue, as when no chain is selected, into an
        ' empty string instead of throwing.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Convert.ToString(cb_chuoi.SelectedValue))
        ' The grid is emptied before the query runs, so a failed query or an empty result leaves
        ' no stale rows behind.
        gr_kindphong.Rows.Clear()
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' A row is added for every record except the last, and the last record is written
                ' into the row the grid still holds after Rows.Clear. With three records, rows 0
                ' and 1 are added and record 2 fills row 2, so the code depends on that one
                ' leftover row being there.
                For i As Integer = 0 To dt.Rows.Count - 1
                    If i <> dt.Rows.Count - 1 Then
                        gr_kindphong.Rows.Add()
                    End If
                    ' Cell positions are fixed: 0 is the room type code, 1 the name, 2 to 7 the
                    ' hour and price pairs, 8 to 13 the day and price pairs, 14 and 15 the check
                    ' mode and time, and 16 to 27 the early and late pairs.
                    ' gr_kindphong_MouseClick reads cells 0 to 27 back by the same numbers, so
                    ' both must change together.
                    gr_kindphong.Rows(i).Cells(0).Value = dt.Rows(i)("ms")
                    gr_kindphong.Rows(i).Cells(1).Value = dt.Rows(i)("namelp")
                    gr_kindphong.Rows(i).Cells(2).Value = dt.Rows(i)("gio1")
                    gr_kindphong.Rows(i).Cells(3).Value = dt.Rows(i)("gia1")
                    gr_kindphong.Rows(i).Cells(4).Value = dt.Rows(i)("gio2")
                    gr_kindphong.Rows(i).Cells(5).Value = dt.Rows(i)("gia2")
                    gr_kindphong.Rows(i).Cells(6).Value = dt.Rows(i)("gio3")
                    gr_kindphong.Rows(i).Cells(7).Value = dt.Rows(i)("gia3")
                    gr_kindphong.Rows(i).Cells(8).Value = dt.Rows(i)("ngay1")
                    gr_kindphong.Rows(i).Cells(9).Value = dt.Rows(i)("giangay1")
                    gr_kindphong.Rows(i).Cells(10).Value = dt.Rows(i)("ngay2")
                    gr_kindphong.Rows(i).Cells(11).Value = dt.Rows(i)("giangay2")
                    gr_kindphong.Rows(i).Cells(12).Value = dt.Rows(i)("ngay3")
                    gr_kindphong.Rows(i).Cells(13).Value = dt.Rows(i)("giangay3")
                    gr_kindphong.Rows(i).Cells(14).Value = dt.Rows(i)("alowcheck")
                    gr_kindphong.Rows(i).Cells(15).Value = dt.Rows(i)("giocheck")
                    gr_kindphong.Rows(i).Cells(16).Value = dt.Rows(i)("som1")
                    gr_kindphong.Rows(i).Cells(17).Value = dt.Rows(i)("som1phi")
                    gr_kindphong.Rows(i).Cells(18).Value = dt.Rows(i)("som2")
                    gr_kindphong.Rows(i).Cells(19).Value = dt.Rows(i)("som2phi")
                    gr_kindphong.Rows(i).Cells(20).Value = dt.Rows(i)("som3")
                    gr_kindphong.Rows(i).Cells(21).Value = dt.Rows(i)("som3phi")
                    gr_kindphong.Rows(i).Cells(22).Value = dt.Rows(i)("tre1")
                    gr_kindphong.Rows(i).Cells(23).Value = dt.Rows(i)("tre1phi")
                    gr_kindphong.Rows(i).Cells(24).Value = dt.Rows(i)("tre2")
                    gr_kindphong.Rows(i).Cells(25).Value = dt.Rows(i)("tre2phi")
                    gr_kindphong.Rows(i).Cells(26).Value = dt.Rows(i)("tre3")
                    gr_kindphong.Rows(i).Cells(27).Value = dt.Rows(i)("tre3phi")

                    ' Cells 28 and 29 keep the company and chain codes of the record; the click
                    ' handler never reads them back.
                    gr_kindphong.Rows(i).Cells(28).Value = dt.Rows(i)("ms_company")
                    gr_kindphong.Rows(i).Cells(29).Value = dt.Rows(i)("ms_chuoi")
                Next
                ' The name box is cleared only when at least one record was loaded; with no
                ' records it keeps its text.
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
    ''' Asks for confirmation, requires a name of at least two characters, then calls add_new and
    ''' reloads the grid only when a row was inserted.
    ''' </summary>
    Private Sub bt_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_create.Click
        If MsgBox("Bạn chắc chắn muốn tạo loại phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_namelp.TextLength < 2 Then
                MessageBox.Show("Vui lòng nhập tên loại phòng.")
                tx_namelp.Clear()
                tx_namelp.Focus()
            Else
                Dim b As Boolean = add_new()
                If b Then
                    MessageBox.Show("Thêm loại phòng mới thành công.")
                    Load_kind_phong()
                Else
                    MessageBox.Show("Thêm loại phòng mới thất bại.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts one loaiphong row built from the edit boxes and returns True only when SQL Server
    ''' reports at least one affected row. Any exception is caught by the empty Catch, and the
    ''' function then returns its default value, False.
    ''' </summary>
    Function add_new() As Boolean
        Dim gio_01 As Integer = 0
        Dim gio_02 As Integer = 0
        Dim gio_03 As Integer = 0
        Dim gia_01 As Double = 0
        Dim gia_02 As Double = 0
        Dim gia_03 As Double = 0
        Dim ngay_01 As Integer = 0
        Dim ngay_02 As Integer = 0
        Dim ngay_03 As Integer = 0
        Dim giangay_01 As Double = 0
        Dim giangay_02 As Double = 0
        Dim giangay_03 As Double = 0
        Dim som1 As Integer = 0
        ' The fee fields are Integer while the price fields are Double, so a fractional fee is
        ' rounded when it is stored here, while prices keep their decimals.
        Dim som1phi As Integer = 0
        Dim som2 As Integer = 0
        Dim som2phi As Integer = 0
        Dim som3 As Integer = 0
        Dim som3phi As Integer = 0
        Dim tre1 As Integer = 0
        Dim tre1phi As Integer = 0
        Dim tre2 As Integer = 0
        Dim tre2phi As Integer = 0
        Dim tre3 As Integer = 0
        Dim tre3phi As Integer = 0
        ' sqlCmd is pointed at the new connection before the Try, so the Finally can close the
        ' connection that this call opened.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ' Empty boxes keep the 0 set above. For filled boxes, FormatNumber formats the text
            ' with the current culture's grouping and two decimals, and Visual Basic converts that
            ' string back into the numeric variable: under an English culture "1500" becomes
            ' "1,500.00" and then 1500. Text that is not a number throws, and add_new returns
            ' False.
            If tx_giangay1.TextLength > 0 Then
                giangay_01 = FormatNumber(tx_giangay1.Text)
            End If
            If tx_giangay2.TextLength > 0 Then
                giangay_02 = FormatNumber(tx_giangay2.Text)
            End If
            If tx_giangay3.TextLength > 0 Then
                giangay_03 = FormatNumber(tx_giangay3.Text)
            End If


            If tx_ngay1.TextLength > 0 Then
                ngay_01 = FormatNumber(tx_ngay1.Text)
            End If
            If tx_ngay2.TextLength > 0 Then
                ngay_02 = FormatNumber(tx_ngay2.Text)
            End If
            If tx_ngay3.TextLength > 0 Then
                ngay_03 = FormatNumber(tx_ngay3.Text)
            End If

            If tx_gio1.TextLength > 0 Then
                gio_01 = FormatNumber(tx_gio1.Text)
            End If
            If tx_gio2.TextLength > 0 Then
                gio_02 = FormatNumber(tx_gio2.Text)
            End If
            If tx_gio3.TextLength > 0 Then
                gio_03 = FormatNumber(tx_gio3.Text)
            End If


            If tx_gia1.TextLength > 0 Then
                gia_01 = FormatNumber(tx_gia1.Text)
            End If
            If tx_gia2.TextLength > 0 Then
                gia_02 = FormatNumber(tx_gia2.Text)
            End If
            If tx_gia3.TextLength > 0 Then
                gia_03 = FormatNumber(tx_gia3.Text)
            End If

            If tx_som1.TextLength > 0 Then
                som1 = FormatNumber(tx_som1.Text)
            End If
            If tx_som1_phi.TextLength > 0 Then
                som1phi = FormatNumber(tx_som1_phi.Text)
            End If
            If tx_som2.TextLength > 0 Then
                som2 = FormatNumber(tx_som2.Text)
            End If

            If tx_som2_phi.TextLength > 0 Then
                som2phi = FormatNumber(tx_som2_phi.Text)
            End If
            If tx_som3.TextLength > 0 Then
                som3 = FormatNumber(tx_som3.Text)
            End If
            If tx_som3_phi.TextLength > 0 Then
                som3phi = FormatNumber(tx_som3_phi.Text)
            End If

            If tx_tre1.TextLength > 0 Then
                tre1 = FormatNumber(tx_tre1.Text)
            End If
            If tx_tre1_phi.TextLength > 0 Then
                tre1phi = FormatNumber(tx_tre1_phi.Text)
            End If
            If tx_tre2.TextLength > 0 Then
                tre2 = FormatNumber(tx_tre2.Text)
            End If

            If tx_tre2_phi.TextLength > 0 Then
                tre2phi = FormatNumber(tx_tre2_phi.Text)
            End If
            If tx_tre3.TextLength > 0 Then
                tre3 = FormatNumber(tx_tre3.Text)
            End If
            If tx_tre3_phi.TextLength > 0 Then
                tre3phi = FormatNumber(tx_tre3_phi.Text)
            End If

            ' Every box is parsed before the connection opens, so invalid input fails without
            ' opening a connection.
            sqlCnn.Open()
            ' The column list and the VALUES list must stay in the same order: name, three hour
            ' and price pairs, three day and price pairs, check mode and check time, three early
            ' pairs, three late pairs, then company and chain, 29 values in all.
            sqlStr = "Insert into loaiphong (namelp,gio1,gia1,gio2,gia2,gio3,gia3,"
            sqlStr = sqlStr & "ngay1,giangay1,ngay2,giangay2,ngay3,giangay3,"
            sqlStr = sqlStr & "alowcheck,giocheck,som1,som1phi,som2,som2phi,som3,som3phi,"
            sqlStr = sqlStr & "tre1,tre1phi,tre2,tre2phi,tre3,tre3phi,"
            sqlStr = sqlStr & "ms_company,ms_chuoi)"

            sqlStr = sqlStr & "Values (@namelp,"
            ' Doubles are written with InvariantCulture so the decimal separator is always a dot,
            ' so 1500.5 is embedded as N'1500.5' whatever the machine's culture. Integers have no
            ' separator, so their default ToString is used.
            sqlStr = sqlStr & "N'" & gio_01 & "',N'" & gia_01.ToString(CultureInfo.InvariantCulture) & "',N'" & gio_02 & "',N'" & gia_02.ToString(CultureInfo.InvariantCulture) & "',N'" & gio_03 & "',N'" & gia_03.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "N'" & ngay_01 & "',N'" & giangay_01.ToString(CultureInfo.InvariantCulture) & "',N'" & ngay_02 & "',N'" & giangay_02.ToString(CultureInfo.InvariantCulture) & "',N'" & ngay_03 & "',N'" & giangay_03.ToString(CultureInfo.InvariantCulture) & "',"
            ' alowcheck stores the index of cb_check_in_out, not its text, and
            ' gr_kindphong_MouseClick later assigns that stored value back to SelectedIndex.
            sqlStr = sqlStr & "N'" & cb_check_in_out.SelectedIndex & "',@giocheck,"
            sqlStr = sqlStr & "N'" & som1 & "',N'" & som1phi & "',N'" & som2 & "',N'" & som2phi & "',N'" & som3 & "',N'" & som3phi & "',"
            sqlStr = sqlStr & "N'" & tre1 & "',N'" & tre1phi & "',N'" & tre2 & "',N'" & tre2phi & "',N'" & tre3 & "',N'" & tre3phi & "',"
            ' Only the name, check time, company and chain are sent as parameters; the numeric
            ' values are already part of the SQL text.
            sqlStr = sqlStr & "@ms_company,@ms_chuoi)"

            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@namelp", tx_namelp.Text)
            sqlCmd.Parameters.AddWithValue("@giocheck", cb_gio_in_out.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' cb_chuoi.SelectedValue.ToString throws when no chain is selected, and add_new then
            ' returns False.
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim i As Integer = sqlCmd.ExecuteNonQuery()
            If i > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            ' The Finally also runs after either Return above, so the connection is closed and
            ' disposed however the function leaves.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Copies the clicked row's cells 0 to 27 into the label and edit boxes, and puts the buttons
    ''' into edit mode, where create is disabled and change, remove and create-again are enabled.
    ''' </summary>
    Private Sub gr_kindphong_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_kindphong.MouseClick
        Try
            Dim i As Integer = gr_kindphong.CurrentRow.Index
            ' A row whose first cell holds no value makes Value.ToString throw inside the Try; the
            ' empty Catch ignores it, so nothing is loaded and the buttons keep their state.
            If gr_kindphong.Rows(i).Cells(0).Value.ToString <> "" Then
                ' lbl_ms_lp keeps the selected record's code; chang_info and remove_lp use it as
                ' the WHERE key.
                lbl_ms_lp.Text = gr_kindphong.Rows(i).Cells(0).Value.ToString
                tx_namelp.Text = gr_kindphong.Rows(i).Cells(1).Value.ToString
                tx_gio1.Text = gr_kindphong.Rows(i).Cells(2).Value.ToString
                tx_gia1.Text = gr_kindphong.Rows(i).Cells(3).Value.ToString
                tx_gio2.Text = gr_kindphong.Rows(i).Cells(4).Value.ToString
                tx_gia2.Text = gr_kindphong.Rows(i).Cells(5).Value.ToString
                tx_gio3.Text = gr_kindphong.Rows(i).Cells(6).Value.ToString
                tx_gia3.Text = gr_kindphong.Rows(i).Cells(7).Value.ToString
                tx_ngay1.Text = gr_kindphong.Rows(i).Cells(8).Value.ToString
                tx_giangay1.Text = gr_kindphong.Rows(i).Cells(9).Value.ToString
                tx_ngay2.Text = gr_kindphong.Rows(i).Cells(10).Value.ToString
                tx_giangay2.Text = gr_kindphong.Rows(i).Cells(11).Value.ToString
                tx_ngay3.Text = gr_kindphong.Rows(i).Cells(12).Value.ToString
                tx_giangay3.Text = gr_kindphong.Rows(i).Cells(13).Value.ToString

                ' The stored alowcheck string is converted to an index on assignment, and the
                ' change raises cb_check_in_out_SelectedIndexChanged, which enables or disables
                ' the fee boxes to match the loaded row.
                cb_check_in_out.SelectedIndex = gr_kindphong.Rows(i).Cells(14).Value.ToString
                cb_gio_in_out.Text = gr_kindphong.Rows(i).Cells(15).Value.ToString

                tx_som1.Text = gr_kindphong.Rows(i).Cells(16).Value.ToString
                tx_som1_phi.Text = gr_kindphong.Rows(i).Cells(17).Value.ToString
                tx_som2.Text = gr_kindphong.Rows(i).Cells(18).Value.ToString
                tx_som2_phi.Text = gr_kindphong.Rows(i).Cells(19).Value.ToString
                tx_som3.Text = gr_kindphong.Rows(i).Cells(20).Value.ToString
                tx_som3_phi.Text = gr_kindphong.Rows(i).Cells(21).Value.ToString
                tx_tre1.Text = gr_kindphong.Rows(i).Cells(22).Value.ToString
                tx_tre1_phi.Text = gr_kindphong.Rows(i).Cells(23).Value.ToString
                tx_tre2.Text = gr_kindphong.Rows(i).Cells(24).Value.ToString
                tx_tre2_phi.Text = gr_kindphong.Rows(i).Cells(25).Value.ToString
                tx_tre3.Text = gr_kindphong.Rows(i).Cells(26).Value.ToString
                tx_tre3_phi.Text = gr_kindphong.Rows(i).Cells(27).Value.ToString

                bt_create.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
                bt_recreat.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same checks as creation, then chang_info updates the record named by lbl_ms_lp and the grid
    ''' reloads only on success.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi loại phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_namelp.Text.Length < 2 Then
                MessageBox.Show("Tên loại phòng quá ngắn.")
                tx_namelp.Clear()
                tx_namelp.Focus()
            Else
                Dim b As Boolean = chang_info()
                If b Then
                    MessageBox.Show("Thay đổi loại phòng thành công.")
                    Load_kind_phong()
                Else
                    MessageBox.Show("Thay đổi loại phòng thất bại.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Updates the loaiphong row whose ms equals lbl_ms_lp, parsing the boxes exactly as add_new
    ''' does. It returns True only when a row changed, and False on any exception or when no row
    ''' matches.
    ''' </summary>
    Function chang_info() As Boolean
        Dim gio_01 As Integer = 0
        Dim gio_02 As Integer = 0
        Dim gio_03 As Integer = 0
        Dim gia_01 As Double = 0
        Dim gia_02 As Double = 0
        Dim gia_03 As Double = 0
        Dim ngay_01 As Integer = 0
        Dim ngay_02 As Integer = 0
        Dim ngay_03 As Integer = 0
        Dim giangay_01 As Double = 0
        Dim giangay_02 As Double = 0
        Dim giangay_03 As Double = 0
        Dim som1 As Integer = 0
        Dim som1phi As Integer = 0
        Dim som2 As Integer = 0
        Dim som2phi As Integer = 0
        Dim som3 As Integer = 0
        Dim som3phi As Integer = 0
        Dim tre1 As Integer = 0
        Dim tre1phi As Integer = 0
        Dim tre2 As Integer = 0
        Dim tre2phi As Integer = 0
        Dim tre3 As Integer = 0
        Dim tre3phi As Integer = 0
        ' Each box is parsed before the connection opens, and an unparsable box ends the update
        ' with False before anything is sent.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            If tx_giangay1.TextLength > 0 Then
                giangay_01 = FormatNumber(tx_giangay1.Text)
            End If
            If tx_giangay2.TextLength > 0 Then
                giangay_02 = FormatNumber(tx_giangay2.Text)
            End If
            If tx_giangay3.TextLength > 0 Then
                giangay_03 = FormatNumber(tx_giangay3.Text)
            End If


            If tx_ngay1.TextLength > 0 Then
                ngay_01 = FormatNumber(tx_ngay1.Text)
            End If
            If tx_ngay2.TextLength > 0 Then
                ngay_02 = FormatNumber(tx_ngay2.Text)
            End If
            If tx_ngay3.TextLength > 0 Then
                ngay_03 = FormatNumber(tx_ngay3.Text)
            End If

            If tx_gio1.TextLength > 0 Then
                gio_01 = FormatNumber(tx_gio1.Text)
            End If
            If tx_gio2.TextLength > 0 Then
                gio_02 = FormatNumber(tx_gio2.Text)
            End If
            If tx_gio3.TextLength > 0 Then
                gio_03 = FormatNumber(tx_gio3.Text)
            End If


            If tx_gia1.TextLength > 0 Then
                gia_01 = FormatNumber(tx_gia1.Text)
            End If
            If tx_gia2.TextLength > 0 Then
                gia_02 = FormatNumber(tx_gia2.Text)
            End If
            If tx_gia3.TextLength > 0 Then
                gia_03 = FormatNumber(tx_gia3.Text)
            End If

            If tx_som1.TextLength > 0 Then
                som1 = FormatNumber(tx_som1.Text)
            End If
            If tx_som1_phi.TextLength > 0 Then
                som1phi = FormatNumber(tx_som1_phi.Text)
            End If
            If tx_som2.TextLength > 0 Then
                som2 = FormatNumber(tx_som2.Text)
            End If
            If tx_som2_phi.TextLength > 0 Then
                som2phi = FormatNumber(tx_som2_phi.Text)
            End If
            If tx_som3.TextLength > 0 Then
                som3 = FormatNumber(tx_som3.Text)
            End If
            If tx_som3_phi.TextLength > 0 Then
                som3phi = FormatNumber(tx_som3_phi.Text)
            End If

            If tx_tre1.TextLength > 0 Then
                tre1 = FormatNumber(tx_tre1.Text)
            End If
            If tx_tre1_phi.TextLength > 0 Then
                tre1phi = FormatNumber(tx_tre1_phi.Text)
            End If
            If tx_tre2.TextLength > 0 Then
                tre2 = FormatNumber(tx_tre2.Text)
            End If
            If tx_tre2_phi.TextLength > 0 Then
                tre2phi = FormatNumber(tx_tre2_phi.Text)
            End If
            If tx_tre3.TextLength > 0 Then
                tre3 = FormatNumber(tx_tre3.Text)
            End If
            If tx_tre3_phi.TextLength > 0 Then
                tre3phi = FormatNumber(tx_tre3_phi.Text)
            End If

            sqlCnn.Open()
            sqlStr = "Update loaiphong set namelp=@namelp,"
            sqlStr = sqlStr & "gio1=N'" & gio_01 & "',gia1=N'" & gia_01.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "gio2=N'" & gio_02 & "',gia2=N'" & gia_02.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "gio3=N'" & gio_03 & "',gia3=N'" & gia_03.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "ngay1=N'" & ngay_01 & "',giangay1=N'" & giangay_01.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "ngay2=N'" & ngay_02 & "',giangay2=N'" & giangay_02.ToString(CultureInfo.InvariantCulture) & "',"
            sqlStr = sqlStr & "ngay3=N'" & ngay_03 & "',giangay3=N'" & giangay_03.ToString(CultureInfo.InvariantCulture) & "',"
            ' As in add_new, the check mode is saved as the combo index and the check time as the
            ' combo text.
            sqlStr = sqlStr & "alowcheck=N'" & cb_check_in_out.SelectedIndex & "',giocheck=@giocheck,"
            sqlStr = sqlStr & "som1=N'" & som1 & "',som1phi=N'" & som1phi & "',"
            sqlStr = sqlStr & "som2=N'" & som2 & "',som2phi=N'" & som2phi & "',"
            sqlStr = sqlStr & "som3=N'" & som3 & "',som3phi=N'" & som3phi & "',"
            sqlStr = sqlStr & "tre1=N'" & tre1 & "',tre1phi=N'" & tre1phi & "',"
            sqlStr = sqlStr & "tre2=N'" & tre2 & "',tre2phi=N'" & tre2phi & "',"
            sqlStr = sqlStr & "tre3=N'" & tre3 & "',tre3phi=N'" & tre3phi & "',"
            ' ms_chuoi takes the chain selected now, so saving after switching cb_chuoi moves the
            ' room type to that chain; ms_company is not part of the update and keeps its value.
            sqlStr = sqlStr & "ms_chuoi=@ms_chuoi"

            sqlStr = sqlStr & " where ms=@ms"

            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@namelp", tx_namelp.Text)
            sqlCmd.Parameters.AddWithValue("@giocheck", cb_gio_in_out.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
            ' If no row has been clicked, lbl_ms_lp holds whatever text it started with, and the
            ' update returns False when no ms matches it.
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_lp.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim i As Integer = sqlCmd.ExecuteNonQuery()
            If i > 0 Then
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
    ''' Removal uses the code in lbl_ms_lp, which is the last clicked row, and the grid reloads only
    ''' when a row was deleted.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ loại phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            Dim i As Boolean = remove_lp()
            If i Then
                MessageBox.Show("Gỡ bỏ thành công.")
                Load_kind_phong()
            Else
                MessageBox.Show("Gỡ bỏ thất bại.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the loaiphong rows whose ms equals lbl_ms_lp and returns True only when at least one
    ''' was deleted; on an exception the empty Catch lets the function return False.
    ''' </summary>
    Function remove_lp() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from loaiphong "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_lp.Text)
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            Dim i1 As Integer = sqlCmd.ExecuteNonQuery()
            If i1 > 0 Then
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
    ''' Index 0 turns off the twelve early and late fee boxes and the check time combo; any other
    ''' index turns them all back on.
    ''' </summary>
    Private Sub cb_check_in_out_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_check_in_out.SelectedIndexChanged
        If cb_check_in_out.SelectedIndex = 0 Then 'neu ko check
            ' Disabling only blocks editing: add_new and chang_info still read these boxes, so
            ' values already typed in them are saved either way.
            tx_som1.Enabled = False
            tx_som1_phi.Enabled = False
            tx_som2.Enabled = False
            tx_som2_phi.Enabled = False
            tx_som3.Enabled = False
            tx_som3_phi.Enabled = False
            tx_tre1.Enabled = False
            tx_tre1_phi.Enabled = False
            tx_tre2.Enabled = False
            tx_tre2_phi.Enabled = False
            tx_tre3.Enabled = False
            tx_tre3_phi.Enabled = False
            cb_gio_in_out.Enabled = False
        Else
            tx_som1.Enabled = True
            tx_som1_phi.Enabled = True
            tx_som2.Enabled = True
            tx_som2_phi.Enabled = True
            tx_som3.Enabled = True
            tx_som3_phi.Enabled = True
            tx_tre1.Enabled = True
            tx_tre1_phi.Enabled = True
            tx_tre2.Enabled = True
            tx_tre2_phi.Enabled = True
            tx_tre3.Enabled = True
            tx_tre3_phi.Enabled = True
            cb_gio_in_out.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to create mode and clears only the name box, so the next create uses the
    ''' other boxes as they are, still holding the last selected record's values if any.
    ''' </summary>
    Private Sub bt_recreat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_recreat.Click
        bt_create.Enabled = True
        bt_change.Enabled = False
        bt_remove.Enabled = False
        bt_recreat.Enabled = False
        tx_namelp.Clear()
    End Sub
End Class
