' Manages the rooms of one chain for the current company in a form backed by SQL Server. It lists
' the chains, their room kinds and rooms, and lets the user create a batch of rooms, delete them
' all, change one room, or change the kind of a range of rooms. Loading starts in Phong_Load,
' which reads the connection string from Form1 and binds cb_chuoi. Every later query filters on
' cb_chuoi.SelectedValue, so that combo must be bound first. Each query opens a fresh connection
' and disposes it in Finally, while the form-level sqlCmd is reused for all writes. Most failures
' are swallowed by empty Catch blocks, so a failed load leaves the controls as they were.
Imports System.Data.SqlClient
Public Class Phong
    Dim sqlStr As String = ""
    ''' <summary>
    ''' The connection and adapter fields are replaced inside each method. sqlCmd is the one object
    ''' carried from write to write, so its Connection, Parameters and Transaction are reset before
    ''' each use.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Only Load_phong fills this field. The other loaders declare their own local table of the
    ''' same name.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Copied from Form1.tx_sql in Phong_Load. Every method builds its connection from it.
    ''' </summary>
    Dim sqlconec As String

    Private Sub Phong_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form starts QL_ban_hang.ti_load_kindphong. Minimizing it does the same in
        ' Phong_Resize.
        QL_ban_hang.ti_load_kindphong.Start()
    End Sub

    Private Sub Phong_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            QL_ban_hang.ti_load_kindphong.Start()
        End If

    End Sub

    Private Sub Phong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must run before any loader, since each one opens its connection from sqlconec.
        sqlconec = Form1.tx_sql.Text
        ' Binding cb_chuoi can raise SelectedValueChanged, which runs the same loaders that are
        ' called below.
        load_chuoi()
        ' With no chain row, SelectedValue is Nothing. Every loader calls ToString on it, so
        ' loading stops here.
        If cb_chuoi.SelectedValue Is Nothing Then Return
        Load_kind_phong()
        Load_kind_phong2()
        Load_phong1()
        Load_phong()
        Load_phong2()
        cb_kindtt.SelectedIndex = 1
        cb_kindtt2.SelectedIndex = 1
    End Sub
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        ' When tx_admin_login is "2", every chain of the company is listed. Any other value limits
        ' the list to the chain in Form1.tx_ms_chuoi. The @ms parameter is added in both cases but
        ' is only referenced when this filter is appended.
        If Form1.tx_admin_login.Text <> "2" Then
            sqlStr = sqlStr & " and ms=@ms"
        End If
        Dim sqlCnn As New SqlConnection(sqlconec)
        Dim sqlAdap As New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        Dim ds As New DataSet

        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            cb_chuoi.DataSource = ds.Tables(0)
            cb_chuoi.ValueMember = "ms"
            cb_chuoi.DisplayMember = "name1"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills cb_kindp with the room kinds of the selected chain. That combo is used to edit a
    ''' single room.
    ''' </summary>
    Private Sub Load_kind_phong()
        sqlStr = "Select ms,namelp from kindphong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        Dim msChuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' A placeholder kind with ms 0 is appended after the query rows. bt_change_Click
            ' treats SelectedValue 0 as no kind chosen, and creat_phong gives new rooms this same
            ' id and name.
            dt.Rows.Add(0, "Chưa khai báo")
            cb_kindp.DataSource = dt
            cb_kindp.ValueMember = "ms"
            cb_kindp.DisplayMember = "namelp"

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same query as Load_kind_phong but binds cb_kindp2, which is used for the range
    ''' update. bt_change2_Click checks the ms 0 placeholder in the same way.
    ''' </summary>
    Private Sub Load_kind_phong2()
        sqlStr = "Select ms,namelp from kindphong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        Dim msChuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            dt.Rows.Add(0, "Chưa khai báo")
            cb_kindp2.DataSource = dt
            cb_kindp2.ValueMember = "ms"
            cb_kindp2.DisplayMember = "namelp"
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid and sets the buttons. A chain that has rooms can only have them removed, and
    ''' a chain without rooms can only have a batch created.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select * from phong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        Dim msChuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        sqlCmd.Connection = sqlCnn
        gr_phong.Rows.Clear()
        ' dt is a field, so it is cleared first. Otherwise Fill would add these rows after the
        ' previous chain's rows.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim k As Integer = 0
                For i = k To dt.Rows.Count - 1
                    ' The loop adds one row fewer than there are records, then writes to indexes 0
                    ' to n-1. It therefore relies on the grid still holding one row after Clear.
                    ' For example, 3 records make 2 Add calls and fill rows 0, 1 and 2.
                    If i <> dt.Rows.Count - 1 Then

                        gr_phong.Rows.Add()

                    End If
                    gr_phong.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    gr_phong.Rows(i).Cells(1).Value = dt.Rows(i).Item("namep")
                    gr_phong.Rows(i).Cells(2).Value = dt.Rows(i).Item("namekindp")
                    gr_phong.Rows(i).Cells(3).Value = dt.Rows(i).Item("kindp")
                    gr_phong.Rows(i).Cells(4).Value = dt.Rows(i).Item("ms_company")
                    gr_phong.Rows(i).Cells(5).Value = dt.Rows(i).Item("ms_chuoi")
                    gr_phong.Rows(i).Cells(6).Value = dt.Rows(i).Item("kindtt")
                    ' A kindtt of 0 gets one label in column 7 and any other value gets the other
                    ' label. The raw value stays in column 6, where gr_phong_MouseClick reads it.
                    If (dt.Rows(i).Item("kindtt") = 0) Then

                        gr_phong.Rows(i).Cells(7).Value = "Theo ngày"

                    Else
                        gr_phong.Rows(i).Cells(7).Value = "Theo giờ"

                    End If
                Next
                bt_create.Enabled = False
                bt_remove.Enabled = True
                tx_creat_name_default.Enabled = False

            Else
                bt_create.Enabled = True
                bt_remove.Enabled = False
                tx_creat_name_default.Enabled = True
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Binds cb_phong1, one end of the range used by chang_day_phong. When the chain has no rooms
    ''' the binding is left alone, so the combo keeps the previous chain's rooms.
    ''' </summary>
    Private Sub Load_phong1()
        sqlStr = "Select * from phong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        Dim msChuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        sqlCmd.Connection = sqlCnn
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then

                cb_phong1.DataSource = dt
                cb_phong1.ValueMember = "ms"
                cb_phong1.DisplayMember = "namep"

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Works like Load_phong1, but for the other end of the range, cb_phong_so2.
    ''' </summary>
    Private Sub Load_phong2()
        sqlStr = "Select * from phong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        Dim msChuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", msChuoi)
        sqlCmd.Connection = sqlCnn
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then

                cb_phong_so2.DataSource = dt
                cb_phong_so2.ValueMember = "ms"
                cb_phong_so2.DisplayMember = "namep"

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_create.Click
        If MsgBox("Bạn chắc chắn muốn tạo phòng cho Karaoke này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            ' Names shorter than two characters are rejected, so creat_phong always gets a base
            ' name from this path.
            If tx_creat_name_default.TextLength < 2 Then
                MessageBox.Show("Tên phòng quá ngắn. Bạn có thể đặt 'Phòng'")
                tx_creat_name_default.Clear()
                tx_creat_name_default.Focus()
            Else

                ' After a successful batch, the grid and both range combos are reloaded. The kind
                ' combos are not affected.
                If creat_phong() Then
                    Load_phong()
                    Load_phong1()
                    Load_phong2()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts 60 rooms for the selected chain in one transaction, each with kind id 0, the
    ''' placeholder kind name and kindtt 0. For example, base name A gives A 01 to A 09, then A 10
    ''' to A 60.
    ''' </summary>
    Function creat_phong() As Boolean

        Dim tran As SqlTransaction = Nothing
        Try
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            ' sqlCmd is shared, so it is bound to this connection and transaction before the loop
            ' starts.
            sqlCmd.Connection = sqlCnn
            sqlCnn.Open()
            tran = sqlCnn.BeginTransaction()
            sqlCmd.Transaction = tran
            Dim k As Integer
            Dim re As Integer
            Dim txt_phong_create As String
            ' The inserts commit together. If one fails, none of them stay and the function
            ' returns False.
            For k = 1 To 60

                ' The fallback base name applies only when the box is empty, which bt_create_Click
                ' does not allow.
                If tx_creat_name_default.TextLength > 0 Then

                    txt_phong_create = tx_creat_name_default.Text
                Else
                    txt_phong_create = "Phòng"

                End If

                ' Values of k below 10 get a leading zero, so every number from 1 to 60 has two
                ' digits.
                If k < 10 Then

                    txt_phong_create = txt_phong_create & " 0" & k

                Else
                    txt_phong_create = txt_phong_create & " " & k
                End If

                sqlStr = "Insert into phong (namep,namekindp,kindp,ms_company,ms_chuoi,kindtt) "
                sqlStr += "Values(@namep,N'Chưa khai báo',N'" & 0 & "',"
                sqlStr += "@ms_company,@ms_chuoi,"
                sqlStr += "N'" & 0 & "')"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                ' The parameters are cleared on each pass because the same command object runs all
                ' 60 inserts.
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@namep", txt_phong_create)
                sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
                re = sqlCmd.ExecuteNonQuery

            Next

            tran.Commit()
            ' re holds only the last insert's count, and the commit has already happened before it
            ' is checked.
            If re > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Rolls back only while the transaction still has a connection. After the Catch, the
            ' function reaches its end and returns False.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
            MessageBox.Show(ex.Message)
        Finally
            ' Detaching the finished transaction stops later writes on sqlCmd from carrying it
            ' onto their new connections.
            sqlCmd.Transaction = Nothing
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every room whose ms_chuoi matches the selected chain. On success it clears the grid
    ''' and re-enables creation, but the range combos are not reloaded.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ phòng của Karaoke này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            Try
                sqlCnn.Open()
                sqlStr = "Delete from phong "

                sqlStr += "where ms_chuoi=@ms_chuoi"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
                Dim dem As Integer = sqlCmd.ExecuteNonQuery
                If dem > 0 Then

                    gr_phong.Rows.Clear()

                    bt_create.Enabled = True
                    bt_remove.Enabled = False
                    tx_creat_name_default.Enabled = True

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
    ''' Copies the clicked room into the edit controls: the id goes to lbl_ms_p, then the name and
    ''' the kind id from column 3. The kindtt value from column 6 is used directly as the combo
    ''' index. Any exception, such as from a row with empty cells, is ignored.
    ''' </summary>
    Private Sub gr_phong_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_phong.MouseClick
        Try
            Dim vitri As Integer = gr_phong.CurrentRow.Index
            If gr_phong.Rows(vitri).Cells(0).Value.ToString <> "" Then
                lbl_ms_p.Text = gr_phong.Rows(vitri).Cells(0).Value.ToString
                tx_phong.Text = gr_phong.Rows(vitri).Cells(1).Value.ToString
                cb_kindp.SelectedValue = gr_phong.Rows(vitri).Cells(3).Value.ToString
                cb_kindtt.SelectedIndex = gr_phong.Rows(vitri).Cells(6).Value.ToString

            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reloads every kind and room control for the newly selected chain, in the same order as
    ''' Phong_Load.
    ''' </summary>
    Private Sub cb_chuoi_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_chuoi.SelectedValueChanged
        Load_kind_phong()
        Load_kind_phong2()
        Load_phong1()
        Load_phong()
        Load_phong2()
    End Sub

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi cho phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then

            ' 0 is the placeholder kind that Load_kind_phong appends.
            If cb_kindp.SelectedValue = 0 Then

                MessageBox.Show("Vui lòng chọn loại phòng.")

            Else
                If chang_phong() Then
                    ' Only the grid is reloaded, so cb_phong1 and cb_phong_so2 keep the old names
                    ' after a rename.
                    Load_phong()
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Updates the name, kind name and kind id of the room whose ms is shown in lbl_ms_p; kindtt is
    ''' not written. Returns True when a row changed, and False when none matched or an exception
    ''' was swallowed.
    ''' </summary>
    Function chang_phong() As Boolean

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()

            sqlStr = "Update phong set namep=@namep,"

            sqlStr += "namekindp=@namekindp,"

            sqlStr += "kindp=@kindp "

            sqlStr += "where ms=@ms"


            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@namep", tx_phong.Text)
            ' The kind's display text is stored alongside its id. Load_phong shows this copy in
            ' grid column 2.
            sqlCmd.Parameters.AddWithValue("@namekindp", cb_kindp.Text)
            sqlCmd.Parameters.AddWithValue("@kindp", cb_kindp.SelectedValue.ToString)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_p.Text)
            Dim dem As Integer = sqlCmd.ExecuteNonQuery
            If dem > 0 Then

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

    Private Sub bt_change2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change2.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi cho dãy phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then

            If cb_kindp2.SelectedValue = 0 Then

                MessageBox.Show("Vui lòng chọn loại phòng.")

            Else
                If chang_day_phong() Then
                    Load_phong()
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the kind of every room in the selected chain whose ms lies between the two selected
    ''' rooms, inclusive. Returns True when at least one row changed.
    ''' </summary>
    Function chang_day_phong() As Boolean

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()

            sqlStr = "Update phong set namekindp=@namekindp,"

            sqlStr += "kindp=@kindp "
            ' Parameters are cleared before the WHERE text is built, because the range parameters
            ' are added while it is being built.
            sqlCmd.Parameters.Clear()
            ' The combo with the lower index supplies the lower bound. For example, cb_phong1 at
            ' index 5 (ms 106) and cb_phong_so2 at index 2 (ms 103) give the range 103 to 106.
            ' Equal indexes fall to the Else branch and update a single room.
            If cb_phong1.SelectedIndex < cb_phong_so2.SelectedIndex Then

                sqlStr += "where ms >= @ms_from and ms <= @ms_to "
                sqlCmd.Parameters.AddWithValue("@ms_from", Convert.ToString(cb_phong1.SelectedValue))
                sqlCmd.Parameters.AddWithValue("@ms_to", Convert.ToString(cb_phong_so2.SelectedValue))
            Else
                sqlStr += "where ms >= @ms_from and ms <= @ms_to "
                sqlCmd.Parameters.AddWithValue("@ms_from", Convert.ToString(cb_phong_so2.SelectedValue))
                sqlCmd.Parameters.AddWithValue("@ms_to", Convert.ToString(cb_phong1.SelectedValue))

            End If
            ' Keeps the range inside the selected chain.
            sqlStr += "and ms_chuoi=@ms_chuoi"


            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.AddWithValue("@namekindp", cb_kindp2.Text)
            sqlCmd.Parameters.AddWithValue("@kindp", cb_kindp2.SelectedValue.ToString)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
            Dim dem As Integer = sqlCmd.ExecuteNonQuery
            If dem > 0 Then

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
End Class
