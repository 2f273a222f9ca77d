''' <summary>The printer stand-in: CUPS with cups-pdf, whose pages land as PDF files in ~/PDF.</summary>
Friend Module Printer
    Private ReadOnly Folder As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    Private Function Files() As HashSet(Of String)
        Return If(IO.Directory.Exists(Folder), New HashSet(Of String)(IO.Directory.GetFiles(Folder, "*.pdf")), New HashSet(Of String))
    End Function

    ''' <summary>Runs a step that prints one page and returns the path of the PDF it made.</summary>
    Friend Function PrintedPdf(program As ProgramUnderTest, action As Action) As String
        Dim before As HashSet(Of String) = Files()
        program.Run(action)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        Do
            Dim made As String = Files().Except(before).FirstOrDefault()
            If made IsNot Nothing Then
                Dim size As Long = -1
                While size <> New IO.FileInfo(made).Length
                    size = New IO.FileInfo(made).Length
                    Thread.Sleep(300)
                End While
                Return made
            End If
            If DateTime.Now > deadline Then Throw New TimeoutException("nothing was printed")
            Thread.Sleep(200)
        Loop
    End Function

    Friend Function Run(command As String, arguments As String) As String
        Dim start As New ProcessStartInfo(command, arguments) With {.RedirectStandardOutput = True, .UseShellExecute = False}
        Using process As Process = Diagnostics.Process.Start(start)
            Dim output As String = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' The text of a printed page, lines as laid out. Đ, đ and ă drawn in Liberation Sans (which
    ''' stands in for Arial) reach the PDF as glyphs without text, so they are missing here.
    ''' </summary>
    Friend Function PrintedText(program As ProgramUnderTest, action As Action) As String
        Return Run("pdftotext", "-layout """ & PrintedPdf(program, action) & """ -")
    End Function

    ''' <summary>The names of the jobs that a print queue has completed, of those CUPS still keeps (500 by default).</summary>
    Friend Function CompletedJobs(queue As String) As String()
        Return Run("lpstat", "-W completed -o " & queue).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) line.Split(" "c)(0)).ToArray()
    End Function
End Module
