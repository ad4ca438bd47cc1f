''' <summary>
''' Checks that ResetRegistry.exe, started with a settings file whose ComPort holds a value, ends
''' after one click at a fixed point in its window. Afterwards that ComPort value must be empty. A
''' fresh home keeps the settings file private to this test.
''' </summary>
Public Class ResetRegistryTests

    <Fact>
    Public Sub DeleteComPortClearsTheSettingHandsetConfigReadsAndEnds()
        Dim home = NewHome()
        Dim values = SettingsFile(home, "IxsavelHandsetConfig", "Settings")
        Directory.CreateDirectory(Path.GetDirectoryName(values))
        File.WriteAllText(values, "<values><value name=""ComPort"" type=""string"">/dev/ttyS1</value></values>")

        Using program = Start("ResetRegistry.exe", home)
            Dim window = WaitForWindow("Reset Registry")
            ' The pause gives the window time to draw before the click.
            Threading.Thread.Sleep(1000)
            Xdotool("mousemove --window " & window & " 80 36 click 1")
            Assert.True(program.WaitForExit(20000), "the program did not end")
        End Using

        Dim comPort = XDocument.Load(values).Root.Elements("value").Single(Function(v) v.@name = "ComPort")
        Assert.Equal("", comPort.Value)
    End Sub

End Class
