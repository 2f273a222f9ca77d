''' <summary>
''' Starts the program, waits for the new-version box to fill, then checks the login window's state
''' and that no messages were recorded.
''' </summary>
<Collection("0 fresh database")>
Public Class StartTests
    <Fact>
    Public Sub OnAFreshDatabaseTheLoginWindowOpensTallWithRegistrationAndTheUpdateCheckRunsSilently()
        Using program As New ProgramUnderTest()
            ' Nothing is asserted until tx_version_new is non-empty, so the version comparison
            ' below never sees the box before it is filled.
            program.WaitUntil(Function() Forms.Form1.tx_version_new.Text <> "")
            program.Run(Sub()
                            Dim form1 As Form1 = Forms.Form1
                            Assert.Same(form1, Application.OpenForms.Cast(Of Form)().Single())
                            Assert.Equal("1.6.0.2", form1.tx_version.Text)
                            Assert.Equal("1.6.0.2", form1.tx_version_new.Text)
                            Assert.Equal(368, form1.Height)
                            ' The registration button's bottom edge must lie within the client
                            ' area, so the button is fully visible.
                            Assert.True(form1.bt_dang_ky.Bottom <= form1.ClientSize.Height)
                            Assert.Equal(FormWindowState.Normal, form1.WindowState)
                            ' The login button draws its label.
                            Assert.True(Drawn(form1.bt_dangnhap, form1.bt_dangnhap.ClientRectangle, form1.bt_dangnhap.ForeColor))
                        End Sub)
            Assert.Empty(program.Messages)
        End Using
    End Sub
End Class
