' Lets a user pick an .xls workbook, shows its first sheet in a grid, and inserts each named grid
' row into the hang table as a product. On load, the connection string is copied from Form1 and
' one msnhom value for the company is stored in nhom, which every inserted row reuses. The add
' button asks for confirmation, calls creat_bill, and on success starts ti_load_hang on
' QL_ban_hang. The connection, adapter and table fields are shared between methods and disposed in
' Finally blocks.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common

Public Class Hang_excel
    Dim sqlStr As String = ""
    Dim sqlStrhang As String = "Select * from hang"
    Dim sqlCnn As New SqlClient.SqlConnection
    Dim sqlCmd As New SqlClient.SqlCommand
    Dim sqlAdap As New SqlClient.SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim bolen_added As Boolean = False
    Dim sothuc1 As Double
    Dim sothuc2 As Double
    Dim sothuc3 As Double
    Dim tong1 As Double
    Dim tong2 As Double
    Dim bolen_creat_bill As Boolean
    ''' <summary>
    ''' Filled by Load_nhom_menu; stays Nothing if that lookup fails, so inserts then send an empty
    ''' string.
    ''' </summary>
    Dim nhom As String

    Private Sub bt_chon_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_chon_excel.Click
        Try
            Dim open_file As New OpenFileDialog
            open_file.Filter = "Loại file (*.xls) |*.xls|All Files(*.*) |*.*"
            If open_file.ShowDialog = System.Windows.Forms.DialogResult.OK AndAlso open_file.FileName <> "" Then
                grv_hang_load.DataSource = Nothing
                grv_hang_load.Rows.Clear()
                ' Jet 4.0 with Excel 8.0 reads the old .xls format, and the chosen path is wrapped
                ' in single quotes inside the connection string.
                Dim connection As New System.Data.OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & open_file.FileName & "';" & "Extended Properties=Excel 8.0;")
                ' Only a sheet named Sheet1 is read; any error here is swallowed by the empty
                ' Catch and the grid stays cleared.
                Dim adap As New System.Data.OleDb.OleDbDataAdapter("select * from [Sheet1$]", connection)
                adap.TableMappings.Add("Table", "Net-informations.com")
                Dim ds As New System.Data.DataSet
                adap.Fill(ds)
                ' creat_bill reads cells by position 0–7 as name, images, code_hang, code, dvt,
                ' gia, giasi, soluong, so the sheet's columns must follow that order.
                grv_hang_load.DataSource = ds.Tables(0)
                'Hiển thị dữ liệu lên datagrid
                connection.Close()
                'đóng liên kết
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Function creat_bill() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            Dim ckt As Integer
            ' Stops at Count - 2 to skip the grid's blank new-row line; with 5 data rows Count is
            ' 6 and indexes 0–4 are read.
            For i = 0 To grv_hang_load.Rows.Count - 2
                If grv_hang_load.Rows(i).Cells(0).Value.ToString <> "" Then 'Kiểm xem cột tên sản phẩm có đang trống không
                    sqlStr = "Insert into hang (name,images,code_hang,code,dvt,gia,giasi,soluong,nhom,ms_company,ms_chuoi)"
                    sqlStr = sqlStr & "Values (@name,@images,@code_hang,@code,@dvt,@gia,@giasi,@soluong,@nhom,@ms_company,@ms_chuoi)"
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@name", grv_hang_load.Rows(i).Cells(0).Value.ToString)
                    sqlCmd.Parameters.AddWithValue("@images", grv_hang_load.Rows(i).Cells(1).Value.ToString)
                    sqlCmd.Parameters.AddWithValue("@code_hang", grv_hang_load.Rows(i).Cells(2).Value.ToString)
                    sqlCmd.Parameters.AddWithValue("@code", grv_hang_load.Rows(i).Cells(3).Value.ToString)
                    sqlCmd.Parameters.AddWithValue("@dvt", grv_hang_load.Rows(i).Cells(4).Value.ToString)
                    ' Format returns a string that is implicitly converted to Double; a
                    ' non-numeric cell throws, the Catch ends the function with the default False,
                    ' and rows already inserted remain.
                    sothuc1 = Format(grv_hang_load.Rows(i).Cells(5).Value, "")
                    sqlCmd.Parameters.AddWithValue("@gia", CStr(sothuc1))
                    tong1 = Format(grv_hang_load.Rows(i).Cells(6).Value, "")
                    sqlCmd.Parameters.AddWithValue("@giasi", CStr(tong1))
                    sothuc2 = Format(grv_hang_load.Rows(i).Cells(7).Value, "")
                    sqlCmd.Parameters.AddWithValue("@soluong", CStr(sothuc2))
                    sqlCmd.Parameters.AddWithValue("@nhom", If(nhom, ""))
                    sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    ckt = sqlCmd.ExecuteNonQuery
                End If
            Next
            ' Only the last executed insert decides the result; if no row had a name, ckt stays 0
            ' and False is returned.
            If ckt > 0 Then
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

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        If MsgBox("Bạn có chắn chắn nhập danh sách hàng này?", MsgBoxStyle.YesNo, "Cẩn trọng!") = MsgBoxResult.Yes Then
            If creat_bill() = True Then
                MessageBox.Show("Nhập danh sách hàng thành công!")
                QL_ban_hang.ti_load_hang.Start()
            Else
                MessageBox.Show("Nhập danh sách hàng thất bại!")
            End If
        End If
    End Sub

    Private Sub Hang_excel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before Load_nhom_menu, which opens its connection with sqlconec.
        sqlconec = Form1.tx_sql.Text
        Load_nhom_menu()
    End Sub

    Private Sub Load_nhom_menu()
        sqlStr = "Select top 1 msnhom from nhomhang where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' With no group rows for the company, Rows(0) throws, the Catch swallows it, and nhom
            ' stays Nothing.
            nhom = dt.Rows(0)("msnhom").ToString
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

End Class
