Imports System.IO.Directory
Imports System.IO.File

Public Class update_version
  Dim adress As String
  Private Sub update_version_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The downloaded updater is saved next to the application's own executable, in this directory.
    adress = My.Application.Info.DirectoryPath
    Try
      If FileIO.FileSystem.FileExists(adress & "\dravedex_update.exe") Then
        Dim rf() As Diagnostics.Process
        Try
          ' Running copies are killed and awaited first, because Windows will not delete an
          ' executable that is still running; errors from killing are ignored.
          rf = Process.GetProcessesByName("dravedex_update")
          For Each pe In rf
            pe.Kill()
            pe.WaitForExit()
          Next
        Catch
        End Try
        My.Computer.FileSystem.DeleteFile(adress & "\dravedex_update.exe")
      End If
      ' The download URL comes from the text box on Form1; a malformed URL throws here and is
      ' reported below.
      My.Computer.Network.DownloadFile(New Uri(Form1.tx_loadsetup.Text), adress & "\dravedex_update.exe")
      ' Shell starts the program and returns without waiting for it, so the application exits
      ' right away.
      Shell(adress & "\dravedex_update.exe", AppWinStyle.MinimizedFocus)
      Application.Exit()

    Catch ex As Exception
      ' On any failure only this form closes, and the application keeps running.
      MessageBox.Show(ex.Message)
      Me.Close()
    End Try

  End Sub

End Class
