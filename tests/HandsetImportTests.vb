Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' HandsetImport against the SQL Server stand-in stubs/tds/tds_server.py (python3), which creates
''' the database DCC from 003_HandsetImport/src/Database.sql. data/HandsetImport-saved.xml is a
''' record in SaveConfigToXML's layout whose cells were built by HandsetConfig's BuildOutSMS.
''' </summary>
Public Class HandsetImportTests

    ''' <summary>
    ''' Runs tds_server.py under python3 as a child process for one test, on a port and a data
    ''' folder of its own, so each test starts from a freshly created DCC database.
    ''' </summary>
    Private NotInheritable Class TdsServer
        Implements IDisposable

        Public ReadOnly Port As Integer
        ''' <summary>
        ''' A new folder for each instance, handed to the stub as --data, so rows written by an
        ''' earlier test's server are never seen.
        ''' </summary>
        Private ReadOnly DataDir As String = NewHome()
        Private ReadOnly Server As Process

        Public Sub New()
            Port = FreePort()
            Dim info As New ProcessStartInfo("python3", String.Format("""{0}"" --port {1} --password secret --data ""{2}"" --database DCC",
                                                                      Path.Combine(RepoRoot(), "stubs", "tds", "tds_server.py"), Port, DataDir))
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            Server = Process.Start(info)
            ' Blocks until the stub's first output line starts with "listening", so no connection
            ' is tried before it accepts them. If the process ends first, ReadLine gives Nothing
            ' and the assertion fails.
            Assert.StartsWith("listening", Server.StandardOutput.ReadLine())
        End Sub

        ''' <summary>
        ''' Host and port are joined with a comma, the SqlClient form for a port. The stub is
        ''' started with "secret", so passing any other password builds a login it refuses.
        ''' </summary>
        Public Function Csb(Optional password As String = "secret") As SqlConnectionStringBuilder
            Return New SqlConnectionStringBuilder With {.DataSource = "127.0.0.1," & Port, .InitialCatalog = "DCC", .UserID = "sa", .Password = password}
        End Function

        Public Function Query(sql As String) As DataTable
            Dim table As New DataTable
            ' The adapter opens and closes its own connection. A batch that returns no result set,
            ' such as the INSERTs that seed the delete test, leaves the table empty.
            Using adapter As New SqlDataAdapter(sql, Csb().ConnectionString)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Public Function Count(table As String) As Integer
            ' Rows(0)(0) is the single COUNT(*) cell. The table name is placed inside the brackets
            ' exactly as given.
            Return CInt(Query("SELECT COUNT(*) FROM [dbo].[" & table & "]").Rows(0)(0))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Server.Kill()
            Server.WaitForExit()
            ' Clearing the pools drops any connection still held to the killed server, so a later
            ' test cannot reuse one.
            SqlConnection.ClearAllPools()
        End Sub
    End Class

    ''' <summary>Starts HandsetImport with its settings pointing at the stand-in.</summary>
    Private Shared Function StartHandsetImport(server As TdsServer, Optional database As String = "DCC") As Process
        Dim home = NewHome()
        Dim values = SettingsFile(home, "HandsetImport", "Settings")
        Directory.CreateDirectory(Path.GetDirectoryName(values))
        ' The Mono registry file is written before the program starts, so its first reads of the
        ' settings already find the stub's address, the database and the password. The password
        ' goes in as plain text here; the first test checks that the program rewrites it.
        File.WriteAllText(values, String.Format("<values><value name=""Serveraddress"" type=""string"">127.0.0.1,{0}</value>" &
                                                "<value name=""Database"" type=""string"">{1}</value><value name=""Username"" type=""string"">sa</value>" &
                                                "<value name=""SAPasswd"" type=""string"">secret</value></values>", server.Port, database))
        Return Start("HandsetImport.exe", home)
    End Function

    ''' <summary>Clicks a point given in the designer's client coordinates (742 x 249); Mono scales the form.</summary>
    Private Shared Sub Click(window As String, x As Integer, y As Integer)
        ' Reads WIDTH and HEIGHT from xdotool's shell-style output; size(0) is the width because
        ' that line is printed first.
        Dim size = Xdotool("getwindowgeometry --shell " & window).Split(ControlChars.Lf).Where(Function(l) l.StartsWith("WIDTH=") OrElse l.StartsWith("HEIGHT=")).Select(Function(l) CInt(l.Split("="c)(1))).ToArray()
        ' Example: if the window is shown at 1484 x 498, the designer point (80, 125) becomes
        ' (80*1484\742, 125*498\249) = (160, 250).
        Xdotool(String.Format("mousemove --window {0} {1} {2} click 1", window, x * size(0) \ 742, y * size(1) \ 249))
        ' Gives the form time to react before the next step.
        Threading.Thread.Sleep(1500)
    End Sub

    <Fact>
    Public Sub OpenFileForImportWritesTheSavedHandsetIntoTheDatabase()
        Using server As New TdsServer, program = StartHandsetImport(server)
            Dim restarted As Process = Nothing
            Try
                Dim window = WaitForWindow("Handset XML Import")
                ' The pause lets the form finish loading after its window appears.
                Threading.Thread.Sleep(1000)
                ' Kept as a lambda because the same steps run again after the restart: click the
                ' button, wait for the file dialog, type the full path of the saved record and
                ' confirm.
                Dim openForImport = Sub()
                                        Click(window, 80, 125)          ' Open file for import
                                        Threading.Thread.Sleep(1500)
                                        Xdotool("type --delay 20 """ & Path.Combine(RepoRoot(), "tests", "data", "HandsetImport-saved.xml") & """")
                                        Xdotool("key Return")
                                    End Sub
                openForImport()
                ' The wait is on PhoneGXVoice because it reaches six only once all slots are
                ' written: three slots for each of the two configurations checked below.
                WaitFor(Function() server.Count("PhoneGXVoice") = 6, "the import did not reach the last slot")

                Dim device = server.Query("SELECT Device_ID, BS, NE1 FROM [dbo].[Device]")
                Assert.Equal("GX4711000123|+491701234567", device.Rows(0)(1) & "|" & device.Rows(0)(2))
                Assert.Equal(1, device.Rows.Count)
                ' Joins each configuration to its Common, GX, GS and MC rows by the same ID. MC
                ' adds no column, but a configuration without an MC row would drop out of the
                ' result.
                Dim configs = server.Query("SELECT c.SentToDevice, m.BC, m.SS4, m.BP, m.GS1, g.GprsApn, g.VoiceLang_ID, s.LifeCheckInterval, s.BeaconSender " &
                                           "FROM [dbo].[Configuration] c JOIN [dbo].[Common] m ON m.Configuration_ID = c.Configuration_ID " &
                                           "JOIN [dbo].[GX] g ON g.GX_ID = c.Configuration_ID JOIN [dbo].[GS] s ON s.GS_ID = c.Configuration_ID " &
                                           "JOIN [dbo].[MC] x ON x.MC_ID = c.Configuration_ID ORDER BY c.SentToDevice")
                ' Two configurations with equal settings, told apart only by SentToDevice 0 and 1.
                ' The apostrophe in "O'Neil Test" must reach the database unchanged.
                Assert.Equal({"0|1|O'Neil Test|4711|+491760000443|internet.test|7|144|2", "1|0|O'Neil Test|4711|+491760000443|internet.test|7|144|2"},
                             configs.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
                Assert.Equal("3", server.Query("SELECT DeviceStatus FROM [dbo].[LastDeviceState]").Rows(0)(0).ToString())
                ' DISTINCT folds the identical slot rows of the two configurations into one row
                ' per slot.
                Dim slots = server.Query("SELECT DISTINCT b.slot, p.Phone, b.SOS, b.Green, m.TypeSMS, m.LangID, v.AutoAnswer, v.Center, v.EmergencyCallPriority " &
                                         "FROM [dbo].[PhoneBookSlots] b JOIN [dbo].[PhoneList] p ON p.Phone_ID = b.Phone_ID " &
                                         "JOIN [dbo].[PhoneGXSMS] m ON m.PhoneBookSMS_ID = b.PhoneBookSlots_ID " &
                                         "JOIN [dbo].[PhoneGXVoice] v ON v.PhoneBookVoice_ID = b.PhoneBookSlots_ID ORDER BY b.slot")
                ' An empty field between two bars is a NULL or empty cell, because String.Join
                ' writes DBNull as nothing. Slots 1, 2 and 16 differ in SOS, Green, SMS and voice
                ' values, so a value written to the wrong slot or column shows up here.
                Assert.Equal({"1|+4989111|1|0|A||1|1|1", "2|+4989222|0|1|1|12|0|0|2", "16|+4989616|0|0|0||0|0|3"},
                             slots.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))

                ' The same file again, after a new start that reads back the password, which isn't
                ' stored as plain text: a second Device row, and the new configurations hang on it.
                Dim home = program.StartInfo.EnvironmentVariables("HOME")
                ' The plain password that StartHandsetImport wrote must be gone, so the restarted
                ' program can connect only by reading back the form it stored itself.
                Assert.DoesNotContain(">secret<", File.ReadAllText(SettingsFile(home, "HandsetImport", "Settings")))
                program.Kill()
                ' The first program is ended and awaited so that WaitForWindow, which returns the
                ' first matching window, finds the restarted one.
                program.WaitForExit()
                ' Uses the same HOME, so the restart reads the settings the first run left behind.
                restarted = Start("HandsetImport.exe", home)
                window = WaitForWindow("Handset XML Import")
                Threading.Thread.Sleep(1000)
                openForImport()
                ' Twelve rows means the second import also wrote its six voice rows.
                WaitFor(Function() server.Count("PhoneGXVoice") = 12, "the second import did not reach the last slot")
                ' Device_ID 1 and 2 each own two configurations, so the second import added a
                ' device instead of adding to the first.
                Assert.Equal({"1|2", "2|2"}, server.Query("SELECT Device_ID, COUNT(*) FROM [dbo].[Configuration] GROUP BY Device_ID ORDER BY Device_ID").
                             Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
            Finally
                ' Both programs are killed here even after a failed assertion, so no window is
                ' left on the shared display for the next test.
                If Not program.HasExited Then program.Kill()
                If restarted IsNot Nothing AndAlso Not restarted.HasExited Then restarted.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub DeleteDeviceRemovesTheChosenNumberWithItsConfiguration()
        Using server As New TdsServer
            ' Seeds two devices, one configuration and one GX row for each, and one phone that
            ' both slots point at. Phone_ID 1 and the device order rely on the identity columns of
            ' a fresh database counting from 1.
            server.Query("INSERT INTO [dbo].[Device] ([BS],[NE1]) VALUES ('S1','+4911');INSERT INTO [dbo].[Device] ([BS],[NE1]) VALUES ('S2','+4922');" &
                         "INSERT INTO [dbo].[Configuration] ([Device_ID],[SentToDevice]) SELECT Device_ID, 0 FROM [dbo].[Device];" &
                         "INSERT INTO [dbo].[GX] ([GX_ID]) SELECT Configuration_ID FROM [dbo].[Configuration];" &
                         "INSERT INTO [dbo].[PhoneList] ([Phone],[Remark]) VALUES ('+4933','');" &
                         "INSERT INTO [dbo].[PhoneBookSlots] ([GX_ID],[slot],[Phone_ID]) SELECT GX_ID, 1, 1 FROM [dbo].[GX]")
            Using program = StartHandsetImport(server)
                Try
                    Dim window = WaitForWindow("Handset XML Import")
                    Threading.Thread.Sleep(1000)
                    ' Items added while the list opens show on the next opening (Mono).
                    Click(window, 439, 125)
                    ' Escape closes the first, still empty list, so the next click opens it again
                    ' with its entries.
                    Xdotool("key Escape")
                    Click(window, 439, 125)
                    Click(window, 340, 145)     ' first entry, +4911
                    Click(window, 507, 124)     ' Delete Device
                    WaitFor(Function() server.Count("Device") = 1, "no device was deleted")
                    Assert.Equal("+4922", server.Query("SELECT NE1 FROM [dbo].[Device]").Rows(0)(0))
                    ' One configuration and one slot remain, those of +4922. The PhoneList row
                    ' also stays, since the remaining slot still points at it.
                    Assert.Equal(1, server.Count("Configuration"))
                    Assert.Equal(1, server.Count("PhoneBookSlots"))
                    Assert.Equal(1, server.Count("PhoneList"))
                Finally
                    If Not program.HasExited Then program.Kill()
                End Try
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TheListsOfferTheServersDatabaseAndTheLocalInstanceAndKeepTheChoice()
        ' The Database setting starts empty, so the choice made below is the first value it gets.
        Using server As New TdsServer, program = StartHandsetImport(server, "")
            Try
                Dim window = WaitForWindow("Handset XML Import")
                Threading.Thread.Sleep(1000)
                Dim values = SettingsFile(program.StartInfo.EnvironmentVariables("HOME"), "HandsetImport", "Settings")
                ' Reloads the settings file on every call, so WaitFor sees what the program saves
                ' after a choice. Single throws if the value is missing, which ends the wait at
                ' once.
                Dim setting = Function(name As String) XDocument.Load(values).Root.Elements("value").Single(Function(v) v.@name = name).Value
                ' Each opening starts a scan whose entries show only at the next opening (Mono), so the
                ' first entry is chosen with the keyboard.
                Click(window, 245, 37)          ' Select DB: sp_databases
                ' Down and Return pick the first entry of the opened list.
                Xdotool("key Down Return")
                WaitFor(Function() setting("Database") = "DCC", "DCC was not offered")
                Click(window, 699, 37)          ' Address of SQL-Server: the scan
                Xdotool("key Down Return")
                WaitFor(Function() setting("Serveraddress") = ".\SQLEXPRESS", ".\SQLEXPRESS was not offered")
                ' After both choices, one of them an address the stub does not serve, the program
                ' must still be running.
                Assert.False(program.HasExited)
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedWithTheServersErrorNumber()
        Using server As New TdsServer
            Dim errcode As Integer
            ' Calls the class in-process instead of through the UI. errcode is passed by reference
            ' and receives the server's error number; 18456 is SQL Server's number for a failed
            ' login.
            Dim table = HandsetImport.MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(server.Csb("wrong"), "SELECT NE1 FROM [dbo].[Device]", 60, errcode)
            Assert.Equal(18456, errcode)
            ' On failure the table comes back empty, not Nothing.
            Assert.Empty(table.Rows)
            ' The integer variant reports the same refused login as -1.
            Assert.Equal(-1, HandsetImport.MyMSSQLClass.ExecuteSQLCommandWithIntResult(server.Csb("wrong"), "DELETE FROM [dbo].[Device] WHERE NE1='1';", 60))
        End Using
    End Sub

End Class
