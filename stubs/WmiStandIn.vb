' Stand-in for Windows' WMI service, which machines other than Windows lack. It is compiled into
' the program only when the build is not on Windows. It answers the one moniker and the one query
' that the program sends (Form1_Load, Dangky_Load): the local user accounts of this machine, read
' from /etc/passwd, each with a SID made from this machine's identity (/etc/machine-id) and the
' account's numeric id, so that it is the same on every run on one machine and differs between
' machines.
Public Module WmiStandIn

    Public Function GetObject(PathName As String) As Object
        If PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New WmiService()
        End If
        Return Interaction.GetObject(PathName)
    End Function

    Public Class WmiService
        Public Function ExecQuery(query As String) As List(Of UserAccount)
            Dim accounts As New List(Of UserAccount)
            If query.IndexOf("Win32_UserAccount", StringComparison.OrdinalIgnoreCase) < 0 Then
                Return accounts
            End If
            Dim id As String = MachineIdentity()
            Dim machinePart As String = Convert.ToUInt32(id.Substring(0, 8), 16) & "-" & Convert.ToUInt32(id.Substring(8, 8), 16) & "-" & Convert.ToUInt32(id.Substring(16, 8), 16)
            For Each line As String In System.IO.File.ReadAllLines("/etc/passwd")
                Dim fields() As String = line.Split(":"c)
                If fields.Length > 2 Then
                    accounts.Add(New UserAccount With {.Name = fields(0), .SID = "S-1-5-21-" & machinePart & "-" & fields(2)})
                End If
            Next
            Return accounts
        End Function

        Private Shared Function MachineIdentity() As String
            For Each path As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If System.IO.File.Exists(path) AndAlso System.IO.File.ReadAllText(path).Trim().Length >= 24 Then
                    Return System.IO.File.ReadAllText(path).Trim()
                End If
            Next
            Dim hash() As Byte = System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Environment.MachineName))
            Return BitConverter.ToString(hash).Replace("-", "")
        End Function
    End Class

    Public Class UserAccount
        Public Property Name As String
        Public Property SID As String
    End Class
End Module
