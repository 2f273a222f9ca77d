
Public Class StartTests
    <Fact>
    Public Sub StartupFormOpensAndItsLoadRunsToTheEnd()
        Using program As New ProgramUnderTest()
            program.Run(Sub()
                            Dim form1 As Form1 = Global.Phan_mem_ban_ao_quan.My.MyProject.Forms.Form1
                            Assert.Same(form1, Application.OpenForms.Cast(Of Form)().Single())
                            Assert.Equal("1.6.0.2", form1.tx_version.Text)
                            Assert.NotEqual("", form1.tx_sql.Text)
                            Assert.Equal(FormWindowState.Normal, form1.WindowState)
                        End Sub)
        End Using
    End Sub
End Class
