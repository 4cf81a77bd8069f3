''' <summary>
''' Runs the built WindowsApplication1.exe as its own process, the way a user starts it: with its own HOME whose
''' registry holds Skrtr/Startup/SkrtrPath = baseDir, answering each message box (a window holding an "OK" button)
''' with Enter. Returns how many message boxes it answered.
''' </summary>
Public Module ChildRun
    Public Function RunProgram(baseDir As String) As Integer
        Dim reg = Path.Combine(baseDir, "home/.mono/registry/CurrentUser/software/vb and vba program settings/skrtr/startup")
        Directory.CreateDirectory(reg)
        File.WriteAllText(Path.Combine(reg, "values.xml"), "<values><value name=""SkrtrPath"" type=""string"">" & baseDir & "/</value></values>")
        Dim psi As New ProcessStartInfo("mono", "WindowsApplication1.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        psi.EnvironmentVariables("HOME") = Path.Combine(baseDir, "home")
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim answered = 0
        Using p = Process.Start(psi)
            Dim tries = 0
            Do Until p.WaitForExit(1000)
                tries += 1
                If tries > 90 Then p.Kill() : Throw New TimeoutException("the program did not end")
                If Xdotool("search --onlyvisible --name ^OK$") <> "" Then
                    Xdotool("key Return")
                    answered += 1
                End If
            Loop
        End Using
        Return answered
    End Function

    Private Function Xdotool(args As String) As String
        Dim psi As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Public Function NewFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "wa1-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Mastar"))
        Return dir
    End Function
End Module
