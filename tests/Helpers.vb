<Assembly: TestCollectionOrderer("Phan_mem_ban_ao_quan.Tests.CollectionsByName", "Phanmembanaoquan.Tests")>

''' <summary>Runs the test collections in the order of their names, so that "0 ..." runs on the fresh database.</summary>
Public Class CollectionsByName
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(testCollections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return testCollections.OrderBy(Function(c) c.DisplayName, StringComparer.Ordinal)
    End Function
End Class

''' <summary>The program's default form instances, for steps that run on its thread.</summary>
Friend Module Screens
    Friend ReadOnly Property Forms As Global.Phan_mem_ban_ao_quan.My.MyProject.MyForms
        Get
            Return Global.Phan_mem_ban_ao_quan.My.MyProject.Forms
        End Get
    End Property

    Private accounts As Integer = 0

    ''' <summary>A name no other test uses, for accounts and karaokes.</summary>
    Friend Function UniqueName(prefix As String) As String
        accounts += 1
        Return prefix & DateTime.Now.ToString("HHmmss") & accounts
    End Function

    ''' <summary>Registers a new admin account through the login window's Đăng ký and fills the login with it.</summary>
    Friend Function Register(program As ProgramUnderTest, Optional password As String = "secret1") As String
        Dim account As String = UniqueName("owner")
        program.Run(Sub()
                        Forms.Form1.bt_dang_ky.PerformClick()
                        Dim form As Dangky = Forms.Dangky
                        form.txt_taikhoan.Text = account
                        form.txt_ten.Text = "Chủ " & account
                        form.txt_company.Text = "Karaoke " & account
                        form.txt_cellphone.Text = "0901234567"
                        form.txt_email.Text = account & "@example.com"
                        form.txt_adress.Text = "12 Trần Phú"
                        form.txt_pass1.Text = password
                        form.txt_pass2.Text = password
                        form.bt_accep.PerformClick()
                    End Sub)
        Return account
    End Function

    ''' <summary>Starts the program, registers a new account and logs in with it: the main window is open.</summary>
    Friend Function LoggedIn() As ProgramUnderTest
        Dim program As New ProgramUnderTest()
        Register(program)
        program.Run(Sub() Forms.Form1.bt_dangnhap.PerformClick())
        program.WaitUntil(Function() Forms.QL_ban_hang.Visible)
        Return program
    End Function
End Module

''' <summary>Reads the database that the program wrote, through the SQL Server stand-in.</summary>
Friend Module Database
    Friend ConnectionString As String

    Friend Function Rows(sql As String, ParamArray values() As Object) As DataTable
        Using connection As New SqlClient.SqlConnection(ConnectionString), adapter As New SqlClient.SqlDataAdapter(sql, connection)
            For i As Integer = 0 To values.Length - 1
                adapter.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            adapter.Fill(table)
            Return table
        End Using
    End Function

    Friend Sub Execute(sql As String, ParamArray values() As Object)
        Using connection As New SqlClient.SqlConnection(ConnectionString), command As New SqlClient.SqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    Friend Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim table As DataTable = Rows(sql, values)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function
End Module
