Imports System.Data.SqlClient

Public Class Share_ban
    ''' <summary>
    ''' Class-level command, adapter and table are reused by check_ban and get_compair: get_compair
    ''' adds its parameters to this same sqlCmd, and check_ban clears and refills this same dt for
    ''' both of its queries.
    ''' </summary>
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim compair As String
    ''' <summary>
    ''' Set only by check_ban; bt_dongy reads it right after calling check_ban to tell a completed
    ''' split from a failed one.
    ''' </summary>
    Dim share_ok As Boolean
    Private Sub Share_ban_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection string must be read before Load_phong and Load_bill, since both open
        ' connections with it.
        sqlconec = Form1.tx_sql.Text
        Load_phong()
        If cb_ban_to.Items.Count > 0 Then cb_ban_to.SelectedIndex = 0
        lbl_ms_bill.Text = QL_ban_hang.lbl_ms_ban_chon.Text
        lbl_ban_from.Text = QL_ban_hang.lbl_banchon.Text
        Load_bill()
    End Sub
    ''' <summary>
    ''' Binds cb_ban_to to the rooms of the current company and chain, ordered by ms. check_ban
    ''' turns the combo position into vt_ban, so this order is what ties a combo entry to its room
    ''' number. On no rows or any error the combo stays unbound.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select namep,kindp,kindtt from phong where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi order by ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                cb_ban_to.DataSource = dt
                cb_ban_to.DisplayMember = "namep"
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills grv_ban_goc with the item lines whose ms_ban equals the bill id shown in lbl_ms_bill.
    ''' Grid columns 0, 1 and 2 take ms, ms_ban and mon, and both move buttons copy those three
    ''' cells.
    ''' </summary>
    Private Sub Load_bill()
        sqlStr = "Select ms,ms_ban,mon from bill_detail1 where ms_ban = @ms_ban"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_ban", lbl_ms_bill.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    grv_ban_goc.Rows.Add()
                    grv_ban_goc.Rows.Item(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    grv_ban_goc.Rows.Item(i).Cells(1).Value = dt.Rows(i).Item("ms_ban")
                    grv_ban_goc.Rows.Item(i).Cells(2).Value = dt.Rows(i).Item("mon")
                Next
                ' Selects the first row by default, so the move button works without a click; the
                ' move handlers convert this label text to a row index.
                lbl_row_goc.Text = 0
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves the row whose index is in lbl_row_goc to the end of grv_ban_share and removes it from
    ''' the source grid. Count - 2 is used as the index of the row just added, which holds when the
    ''' grid keeps a blank new-row slot last. A Nothing in cell 0 makes ToString throw; the catch
    ''' then leaves both grids unchanged.
    ''' </summary>
    Private Sub bt_chuyen_qua_Click(sender As Object, e As EventArgs) Handles bt_chuyen_qua.Click
        Try
            If Not grv_ban_goc.Rows.Item(lbl_row_goc.Text).Cells(0).Value.ToString = "" Then
                grv_ban_share.Rows.Add()
                For j = 0 To 2
                    grv_ban_share.Rows.Item(grv_ban_share.Rows.Count - 2).Cells(j).Value = grv_ban_goc.Rows.Item(lbl_row_goc.Text).Cells(j).Value
                Next
                grv_ban_goc.Rows.RemoveAt(lbl_row_goc.Text.ToString)
                ' Points the share selection at the row just moved, so bt_chuyen_lai can send it
                ' back without a click.
                lbl_row_share.Text = grv_ban_share.RowCount - 2
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of bt_chuyen_qua. Afterwards lbl_row_share is reset to the last share row, while
    ''' lbl_row_goc keeps its earlier index.
    ''' </summary>
    Private Sub bt_chuyen_lai_Click(sender As Object, e As EventArgs) Handles bt_chuyen_lai.Click
        Try
            If Not grv_ban_share.Rows.Item(lbl_row_share.Text).Cells(0).Value.ToString = "" Then
                grv_ban_goc.Rows.Add()
                For j = 0 To 2
                    grv_ban_goc.Rows.Item(grv_ban_goc.Rows.Count - 2).Cells(j).Value = grv_ban_share.Rows.Item(lbl_row_share.Text).Cells(j).Value
                Next
                grv_ban_share.Rows.RemoveAt(lbl_row_share.Text.ToString)
                lbl_row_share.Text = grv_ban_share.RowCount - 2
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' check_ban must run before share_ok is read, because it is what sets share_ok. A share grid
    ''' Count below 2 is the case where no item rows were moved.
    ''' </summary>
    Private Sub bt_dongy_Click(sender As Object, e As EventArgs) Handles bt_dongy.Click
        If lbl_ban_from.Text = cb_ban_to.Text Then
            MessageBox.Show("Vui lòng chọn phòng khác.")
        ElseIf grv_ban_share.Rows.Count < 2 Then
            MessageBox.Show("Vui lòng chọn món cần tách.")
        Else
            If check_ban() Then
                MessageBox.Show("Phòng này đang có khách. Vui lòng chọn phòng khác.")
            ElseIf Not share_ok Then
                MessageBox.Show("Tách phòng không thành công.")
            Else
                Dim ban1 As String = lbl_ban_from.Text
                Dim ban2 As String = cb_ban_to.Text
                Me.Close()
                MessageBox.Show("Đã tách thành " & ban1 & " và " & ban2)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the target room already has an open bill (trangthai = 1). Otherwise
    ''' it runs one transaction: it inserts a new open bill for the room, reads back its ms and
    ''' moves the selected item lines to it. The transaction is committed, and share_ok set, only
    ''' when both the insert and the update touch at least one row. Example: the third combo entry
    ''' (index 2) is written and queried as vt_ban "3".
    ''' </summary>
    Public Function check_ban() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        share_ok = False
        Dim tran As SqlTransaction = Nothing
        Try
            Dim i As Integer
            sqlStr = "Select top 1 * from bill1 where vt_ban = @vt_ban and ms_company=@ms_company "
            sqlStr &= "and ms_chuoi=@ms_chuoi and trangthai=1 order by ms desc"
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Return True
            Else
                ' Every later command and adapter on this connection has to carry tran, because
                ' ADO.NET refuses commands on a connection with a pending local transaction unless
                ' they are bound to it.
                tran = sqlCnn.BeginTransaction()
                sqlCmd.Transaction = tran
                sqlStr = "Insert into bill1 (name_ban,nv,tien,tien_gio,tien_phuthu,tien_giamgia,tongtien,trangthai,batdau,ketthuc,ms_nv,ms_company,vt_ban,ms_chuoi) "
                sqlStr &= "Values(@name_ban,"
                sqlStr &= "@nv,N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',N'" & 1 & "',"
                sqlStr &= "GetDate(),GetDate(),"
                sqlStr &= "@ms_nv,@ms_company,@vt_ban,@ms_chuoi)"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@name_ban", cb_ban_to.Text)
                sqlCmd.Parameters.AddWithValue("@nv", QL_ban_hang.lbl_nguoi_quan_ly.Text)
                sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
                sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlCmd.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                i = sqlCmd.ExecuteNonQuery()
                If i > 0 Then
                    ' Reads back, inside the same transaction, the open bill just inserted;
                    ' Rows(0) is taken as the new bill.
                    sqlStr = "Select * from bill1 where vt_ban = @vt_ban and trangthai = N'"
                    sqlStr &= "1' and ms_company=@ms_company and ms_chuoi=@ms_chuoi"
                    dt.Clear()
                    sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                    sqlAdap.SelectCommand.Transaction = tran
                    sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
                    sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                    sqlAdap.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        lbl_ms_bill_share.Text = dt.Rows(0).Item("ms").ToString
                        ' Parameters are cleared before get_compair, so the @ms parameters and
                        ' @ms_ban_share are the only ones on the update command.
                        sqlCmd.Parameters.Clear()
                        get_compair()
                        sqlStr = "Update bill_detail1 set ms_ban=@ms_ban_share"
                        sqlStr &= " where ms in " & compair
                        sqlCmd.Parameters.AddWithValue("@ms_ban_share", lbl_ms_bill_share.Text)
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        i = sqlCmd.ExecuteNonQuery()
                        If i > 0 Then
                            tran.Commit()
                            share_ok = True
                            ' The new room number is passed to QL_ban_hang, and its two timers are
                            ' started only after a successful commit.
                            QL_ban_hang.lbl_vi_tri_ban_tam2.Text = cb_ban_to.SelectedIndex + 1
                            QL_ban_hang.ti_bat_sang.Start()
                            QL_ban_hang.ti_load_onlybill.Start()
                            Return False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            ' Commit clears tran.Connection, so this rollback runs only when the transaction was
            ' started and never committed. When the room was occupied, tran was never created and
            ' nothing is rolled back.
            If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    Private Sub get_compair()
        compair = "("
        For j = 0 To grv_ban_share.Rows.Count - 2
            sqlCmd.Parameters.AddWithValue("@ms" & j, If(grv_ban_share.Rows.Item(j).Cells(0).Value, ""))
            If j = grv_ban_share.Rows.Count - 2 Then
                compair &= "@ms" & j & ")"
            Else
                compair &= "@ms" & j & ","
            End If
        Next
    End Sub
    ''' <summary>
    ''' Records the clicked row index as label text; the move buttons later read it back as the row
    ''' to move.
    ''' </summary>
    Private Sub grv_ban_goc_MouseClick(sender As Object, e As MouseEventArgs) Handles grv_ban_goc.MouseClick
        Dim a As Integer = grv_ban_goc.CurrentRow.Index
        lbl_row_goc.Text = a
    End Sub
    Private Sub grv_ban_share_MouseClick(sender As Object, e As MouseEventArgs) Handles grv_ban_share.MouseClick
        Dim a As Integer = grv_ban_share.CurrentRow.Index
        lbl_row_share.Text = a
    End Sub
End Class
