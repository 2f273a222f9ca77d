' Moves an open bill from one room to another. On load, the connection string is read from Form1
' and cb_ban_to is filled with the company's rooms. Confirming calls check_ban, which first looks
' for an open bill at the target position and, if there is none, rewrites the bill named by
' lbl_ms_bill with the new room name and position. After a successful update it writes the old and
' new positions to QL_ban_hang's labels and starts its timers. Both queries share the connection,
' adapter and command fields.
Imports System.Data.SqlClient

Public Class Move_ban
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection()
    Dim sqlCmd As New SqlCommand()
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    ''' <summary>
    ''' Set by check_ban when the move fails for a reason other than an occupied room; empty means
    ''' occupied.
    ''' </summary>
    Dim loi_chuyen As String = ""

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    Private Sub Move_ban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load_phong needs this connection string, so it must be read first.
        sqlconec = Form1.tx_sql.Text
        Call Load_phong()
        ' Needs at least one room loaded; with an empty list no room is selected.
        If Me.cb_ban_to.Items.Count > 0 Then
            Me.cb_ban_to.SelectedIndex = 0
        End If
    End Sub

    Private Sub bt_dongy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dongy.Click
        ' Compares the displayed room names, so a move to the same room never reaches the
        ' database.
        If Me.lbl_ban_from.Text = Me.cb_ban_to.Text Then
            MessageBox.Show("Vui lòng chọn phòng khác.")
        Else
            ' True means nothing was moved and False means the bill now belongs to the new room.
            If check_ban() = True Then
                If loi_chuyen <> "" Then
                    MessageBox.Show(loi_chuyen)
                Else
                    MessageBox.Show("Phòng này đang có khách. Vui lòng chọn phòng khác.")
                End If
            Else
                Dim phong_ab As String = lbl_ban_from.Text
                Dim phong_toi As String = cb_ban_to.Text
                ' The names are copied first because the message is shown after the form closes.
                Me.Close()
                MessageBox.Show("Đã chuyển " + phong_ab + " đến " + phong_toi)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True to block the move and False only after exactly the target bill row was updated.
    ''' </summary>
    Public Function check_ban() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        loi_chuyen = ""
        Try
            sqlStr = "Select top 1 * from bill1 where vt_ban = @vt_ban and ms_company=@ms_company "
            sqlStr += "and ms_chuoi=@ms_chuoi and trangthai=1 order by ms desc"
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            ' The position is the list index plus one, so the third room listed is sent as "3".
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(Me.cb_ban_to.SelectedIndex + 1))
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            ' An open bill (trangthai=1) already at the target position means the room is taken,
            ' so the update is skipped.
            If dt.Rows.Count > 0 Then
                Return True
            End If
            sqlStr = "Update bill1 set name_ban=@name_ban,vt_ban=@vt_ban"
            sqlStr += " where ms=@ms"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name_ban", Me.cb_ban_to.Text)
            sqlCmd.Parameters.AddWithValue("@vt_ban", CStr(Me.cb_ban_to.SelectedIndex + 1))
            sqlCmd.Parameters.Add("@ms", SqlDbType.VarChar).Value = Me.lbl_ms_bill.Text
            Dim sqlRowEff As Integer = sqlCmd.ExecuteNonQuery
            If sqlRowEff > 0 Then
                ' The old position goes to one timer's label and the new position to the other, so
                ' QL_ban_hang can refresh both rooms.
                QL_ban_hang.lbl_vi_tri_ban_tam.Text = Me.tx_vitri_from.Text
                QL_ban_hang.ti_tat_sang.Start()
                ' The integer position is converted implicitly to text.
                QL_ban_hang.lbl_vi_tri_ban_tam2.Text = Me.cb_ban_to.SelectedIndex + 1
                QL_ban_hang.ti_bat_sang.Start()

                QL_ban_hang.lbl_banchon.Text = Me.cb_ban_to.Text
                QL_ban_hang.lbl_banchon2.Text = Me.cb_ban_to.Text
                QL_ban_hang.lbl_vi_tri_ban.Text = Me.cb_ban_to.SelectedIndex + 1

                Return False
            End If
            ' The update matched no row, so no bill has the ms shown in lbl_ms_bill.
            loi_chuyen = "Không tìm thấy hóa đơn để chuyển."
            Return True
        Catch ex As Exception
            ' A database error reaches the caller as True, with its text kept in loi_chuyen.
            loi_chuyen = ex.Message
            Return True
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub Load_phong()
        ' Ordering by ms fixes the list order that the index-plus-one positions rely on.
        sqlStr = "Select namep,kindp,kindtt from phong where ms_company=@ms_company"
        sqlStr += " and ms_chuoi=@ms_chuoi order by ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' With no rooms the combo stays unbound, and Move_ban_Load then selects nothing.
            If dt.Rows.Count > 0 Then
                Me.cb_ban_to.DataSource = dt
                Me.cb_ban_to.DisplayMember = "namep"
            End If
        Catch ex As Exception
            ' A load error is only shown, and the form still opens with an empty list.
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
