Imports Handset_Config

Public Class ReadConfigFromXMLTests

    <Fact>
    Public Sub ReadingAFileInSaveConfigToXMLsFormatRaisesXMLFileReadReadyWithItsBlocks()
        ' Every block record is built with this one password, and the same value serves for all
        ' thirteen blocks below.
        Const pw = "4711"
        ' Each block gets its own letter, so a block that reaches the wrong event argument shows
        ' up as a difference. The order follows the event's parameters after the serial, since
        ' sent(i) is later compared with received(i + 1).
        Dim sent As Object() = {Filled(Of KX1)("a"), Filled(Of KX2)("b"), Filled(Of KX3)("c"), Filled(Of KX4)("d"), Filled(Of KX5)("e"),
                                Filled(Of KX6)("f"), Filled(Of KX7)("g"), Filled(Of KXP1)("p"), Filled(Of KXP7)("q"), Filled(Of KXP13)("r"),
                                Filled(Of KXS)("s"), Filled(Of KXF)("t"), Filled(Of KXVC)("v")}

        ' The record SaveConfigToXML writes (its columns in its order), from blocks of known values.
        Dim cd As New DataTable("ShaloshConfigData")
        For Each column In ("DataSetVersion SerialNumber KX1 KX2 KX3 KX4 KX5 KX6 KX7 KX8 KX9 MK0 MK2 MK4 MK6 MK8 MK10 MK12 MK14 KXP1 KXP7 KXP13 " &
                            "KXF KXG KXS KXT KXA1 KXA2 KXB KXC1 KXC2 KXD KXVC GIT GP1 UseAdvPhonebook UsePlainTextBeacons DeviceIsEcoline " &
                            "DeviceIsEcoline2 TimeStamp FirmwareHash FirmwareDate Notes").Split(" "c)
            ' Columns never assigned below, such as KX8 or GIT, stay DBNull, and WriteXml leaves
            ' them out of the row's element, so the read also meets fields that are absent.
            cd.Columns.Add(column)
        Next
        Dim row = cd.NewRow()
        row("DataSetVersion") = "23"
        row("SerialNumber") = "GX4711000123"
        row("KX1") = BuildOutSMS.BuildKX1OutSMS(sent(0), pw, True)
        row("KX2") = BuildOutSMS.BuildKX2OutSMS(sent(1), pw, False, True)
        row("KX3") = BuildOutSMS.BuildKX3OutSMS(sent(2), pw)
        row("KX4") = BuildOutSMS.BuildKX4OutSMS(sent(3), pw, False, True)
        row("KX5") = BuildOutSMS.BuildKX5OutSMS(sent(4), pw, True)
        row("KX6") = BuildOutSMS.BuildKX6OutSMS(sent(5), pw)
        row("KX7") = BuildOutSMS.BuildKX7OutSMS(sent(6), pw, True, True)
        row("KXP1") = BuildOutSMS.BuildKXP1OutSMS(sent(7), pw)
        row("KXP7") = BuildOutSMS.BuildKXP7OutSMS(sent(8), pw)
        row("KXP13") = BuildOutSMS.BuildKXP13OutSMS(sent(9), pw)
        row("KXS") = BuildOutSMS.BuildKXSOutSMS(sent(10), pw)
        row("KXF") = BuildOutSMS.BuildKXFOutSMS(sent(11), pw)
        row("KXVC") = BuildOutSMS.BuildKXVCOutSMS(sent(12), pw)
        ' MK0 is stored from two fresh MK objects but is never checked, because the event carries
        ' no MK block.
        row("MK0") = BuildOutSMS.BuildMK0OutSMS(New MK, New MK, pw)
        row("DeviceIsEcoline2") = "1"
        cd.Rows.Add(row)
        Dim file = Path.Combine(NewHome(), "saved.xml")
        cd.WriteXml(file)

        Dim received As Object() = Nothing
        Dim operations As New FileOperations
        AddHandler operations.XMLFileReadReady,
            Sub(serial, kx1, kx2, kx3, kx4, kx5, kx6, kx7, kxp1, kxp7, kxp13, kxs, kxf, kxvc)
                received = {serial, kx1, kx2, kx3, kx4, kx5, kx6, kx7, kxp1, kxp7, kxp13, kxs, kxf, kxvc}
            End Sub
        ' A path that does not exist makes the call return False without raising the event, so
        ' received stays Nothing.
        Assert.False(operations.ReadConfigFromXML(Path.Combine(NewHome(), "missing.xml")))
        Assert.Null(received)
        ' On the form's UI thread, as the menu runs it. After the event, HandsetConfig's own part fills the form,
        ' which these made-up values (not all of them numbers) do not fit.
        OnUi(Sub()
                 ' Exceptions are swallowed so that the assertions judge only what the handler
                 ' captured before the form was filled.
                 Try
                     operations.ReadConfigFromXML(file)
                 Catch ex As Exception
                 End Try
             End Sub)

        Assert.NotNull(received)
        ' Index 0 holds the serial number, and the blocks start at index 1.
        Assert.Equal("GX4711000123", received(0))
        Dim wrong As New List(Of String)
        For i = 0 To sent.Length - 1
            ' The findings for all thirteen blocks are gathered first, so a single failing
            ' assertion reports every difference at once. The space-separated names are passed to
            ' Differences unchanged for each block.
            wrong.AddRange(Differences(sent(i).GetType().Name, sent(i), received(i + 1), "Firmware Serialnumber ManualAPNConState AutomaticAPN AutomaticAPNConState APNDBDate"))
        Next
        Assert.Empty(wrong)
    End Sub

End Class
