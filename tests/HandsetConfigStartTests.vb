Public Class HandsetConfigStartTests

    ''' <summary>
    ''' Starts HandsetConfig as a user does (its MainForm is the application's main form) on a fresh HOME. Under Mono an
    ''' exception in MainForm_Load ends the process, so the window must show name and version, Load must get as far as
    ''' storing the Service Stick driver port (after FillCheckBoxes and DetectServiceStick) and the program must keep running.
    ''' </summary>
    <Fact>
    Public Sub MainWindowOpensWithNameAndVersionAndLoadRunsToTheEnd()
        Dim home = NewHome()
        Dim values = SettingsFile(home, "IxsavelHandsetConfig", "Settings")
        Dim version = Reflection.AssemblyName.GetAssemblyName(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HandsetConfig.exe")).Version
        Using program = Start("HandsetConfig.exe", home)
            Try
                WaitForWindow("IxsavelHandsetConfig " & version.ToString())
                Dim until = Date.Now.AddSeconds(20)
                Do Until File.Exists(values) AndAlso File.ReadAllText(values).Contains("ServiceStickTCPPort") OrElse Date.Now > until
                    Threading.Thread.Sleep(300)
                Loop
                Assert.Contains("ServiceStickTCPPort", File.ReadAllText(values))
                Assert.False(program.WaitForExit(2000), "HandsetConfig ended during start")
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

End Class
