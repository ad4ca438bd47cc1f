''' <summary>
''' Starts one of the suite's programs under Mono as a process of its own, with HOME pointed at a
''' temporary folder so that SaveSetting/GetSetting use a registry of the test's own.
''' </summary>
Public Module ProgramRunner

    Public Function NewHome() As String
        Dim home = Path.Combine(Path.GetTempPath(), "suite-" & Path.GetRandomFileName())
        Directory.CreateDirectory(home)
        Return home
    End Function

    Public Function SettingsFile(home As String, app As String, section As String) As String
        Return Path.Combine(home, ".mono", "registry", "CurrentUser", "software", "vb and vba program settings",
                            app.ToLowerInvariant(), section.ToLowerInvariant(), "values.xml")
    End Function

    Public Function Start(exe As String, home As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & """")
        info.UseShellExecute = False
        info.EnvironmentVariables("HOME") = home
        Return Process.Start(info)
    End Function

    ''' <summary>The repository's root folder, the one that holds stubs/.</summary>
    Public Function RepoRoot() As String
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(root, "stubs"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return root
    End Function

    ''' <summary>A TCP port on 127.0.0.1 that nothing listens on now.</summary>
    Public Function FreePort() As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>Waits until the condition holds; throws after the given seconds.</summary>
    Public Sub WaitFor(condition As Func(Of Boolean), what As String, Optional seconds As Integer = 40)
        Dim until = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("waited in vain for " & what)
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>Runs xdotool with the given arguments and returns what it printed.</summary>
    Public Function Xdotool(args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>Waits until a window with this title is shown and returns its id.</summary>
    Public Function WaitForWindow(title As String, Optional seconds As Integer = 30) As String
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Dim ids = Xdotool("search --onlyvisible --name """ & title & """")
            If ids <> "" Then Return ids.Split(ControlChars.Lf)(0)
            Threading.Thread.Sleep(300)
        Loop While Date.Now < until
        Throw New TimeoutException("no window " & title)
    End Function

End Module
