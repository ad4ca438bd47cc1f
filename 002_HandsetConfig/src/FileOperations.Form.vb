''' <summary>
''' HandsetConfig's part of ReadConfigFromXML: puts a read record into the main window.
''' </summary>
Partial Public Class FileOperations

    ''' <summary>
    ''' Sets the flags first (Eco Plus before Eco before the advanced phonebook, as their handlers
    ''' force one another on), fills every block through the form's FillFormFromIncomming methods,
    ''' whose change handlers update the *Out objects, and restores the remaining columns last,
    ''' because the fills overwrite the serial number and the time stamp.
    ''' </summary>
    Private Sub FillFormFromXML(Row As DataRow)
        ' XMLFile makes the parser look for each block behind ";&" plus its header, the form
        ' SaveConfigToXML stored.
        Dim X As MainForm.ConfigReplyType = MainForm.ConfigReplyType.XMLFile
        Dim P As ParseIncommingKXData = ObjParseIncommingKXData

        ' Cell gives "" for a missing or empty column, so a file without the flag column unchecks
        ' the box rather than keeping the previous state.
        MainForm.ChkDeviceIsEcoPlus.Checked = Cell(Row, "DeviceIsEcoline2") = "1"
        MainForm.ChkDeviceIsEco.Checked = Cell(Row, "DeviceIsEcoline") = "1"
        MainForm.ChkUseAdvPhonebook.Checked = Cell(Row, "UseAdvPhonebook") = "1"
        MainForm.chkUsePlaintextBeacons.Checked = Cell(Row, "UsePlainTextBeacons") = "1"

        With MainForm
            ' A block absent from its column still yields an object with the class defaults, so
            ' its Fill method is always called with a non-null block.
            .FillFormFromIncommingKX1(P.SplitKX1(Cell(Row, "KX1"), X))
            .FillFormFromIncommingKX2(P.SplitKX2(Cell(Row, "KX2"), X))
            .FillFormFromIncommingKX3(P.SplitKX3(Cell(Row, "KX3"), X))
            .FillFormFromIncommingKX4(P.SplitKX4(Cell(Row, "KX4"), X))
            .FillFormFromIncommingKX5(P.SplitKX5(Cell(Row, "KX5"), X))
            .FillFormFromIncommingKX6(P.SplitKX6(Cell(Row, "KX6"), X))
            .FillFormFromIncommingKX7(P.SplitKX7(Cell(Row, "KX7"), X))
            .FillFormFromIncommingKX8(P.SplitKX8(Cell(Row, "KX8"), X))
            .FillFormFromIncommingKX9(P.SplitKX9(Cell(Row, "KX9"), X))
            .FillFormFromIncommingMK0(P.SplitMK0(Cell(Row, "MK0"), X))
            ' One stored command holds a pair of memory blocks, "pw;&MK0 id,name;&MK1 id,name;",
            ' so MK1 is found in the MK0 column; likewise MK3 in MK2, and so on up to MK15 in
            ' MK14.
            .FillFormFromIncommingMK1(P.SplitMK1(Cell(Row, "MK0"), X))
            .FillFormFromIncommingMK2(P.SplitMK2(Cell(Row, "MK2"), X))
            .FillFormFromIncommingMK3(P.SplitMK3(Cell(Row, "MK2"), X))
            .FillFormFromIncommingMK4(P.SplitMK4(Cell(Row, "MK4"), X))
            .FillFormFromIncommingMK5(P.SplitMK5(Cell(Row, "MK4"), X))
            .FillFormFromIncommingMK6(P.SplitMK6(Cell(Row, "MK6"), X))
            .FillFormFromIncommingMK7(P.SplitMK7(Cell(Row, "MK6"), X))
            .FillFormFromIncommingMK8(P.SplitMK8(Cell(Row, "MK8"), X))
            .FillFormFromIncommingMK9(P.SplitMK9(Cell(Row, "MK8"), X))
            .FillFormFromIncommingMK10(P.SplitMK10(Cell(Row, "MK10"), X))
            .FillFormFromIncommingMK11(P.SplitMK11(Cell(Row, "MK10"), X))
            .FillFormFromIncommingMK12(P.SplitMK12(Cell(Row, "MK12"), X))
            .FillFormFromIncommingMK13(P.SplitMK13(Cell(Row, "MK12"), X))
            .FillFormFromIncommingMK14(P.SplitMK14(Cell(Row, "MK14"), X))
            .FillFormFromIncommingMK15(P.SplitMK15(Cell(Row, "MK14"), X))
            ' These headers carry a comma, not a space ("KXP 1,"), so the first value follows the
            ' comma directly.
            .FillFormFromIncommingKXP1(P.SplitKXP1(Cell(Row, "KXP1"), X))
            .FillFormFromIncommingKXP7(P.SplitKXP7(Cell(Row, "KXP7"), X))
            .FillFormFromIncommingKXP13(P.SplitKXP13(Cell(Row, "KXP13"), X))
            .FillFormFromIncommingKXF(P.SplitKXF(Cell(Row, "KXF"), X))
            .FillFormFromIncommingKXG(P.SplitKXG(Cell(Row, "KXG"), X))
            .FillFormFromIncommingKXS(P.SplitKXS(Cell(Row, "KXS"), X))
            .FillFormFromIncommingKXT(P.SplitKXT(Cell(Row, "KXT"), X))
            .FillFormFromIncommingKXA1(P.SplitKXA1(Cell(Row, "KXA1"), X))
            .FillFormFromIncommingKXA2(P.SplitKXA2(Cell(Row, "KXA2"), X))
            .FillFormFromIncommingKXB(P.SplitKXB(Cell(Row, "KXB"), X))
            .FillFormFromIncommingKXC1(P.SplitKXC1(Cell(Row, "KXC1"), X))
            .FillFormFromIncommingKXC2(P.SplitKXC2(Cell(Row, "KXC2"), X))
            .FillFormFromIncommingKXD(P.SplitKXD(Cell(Row, "KXD"), X))
            .FillFormFromIncommingKXVC(P.SplitKXVC(Cell(Row, "KXVC"), X))
            .FillFormFromIncommingGP1(P.SplitGP1(Cell(Row, "GP1"), X))

            ' Missing columns give "", so these boxes are emptied rather than left holding values
            ' from the previous record.
            .TxtDeviceSerialNumber.Text = Cell(Row, "SerialNumber")
            .TxtFirmwareHash.Text = Cell(Row, "FirmwareHash")
            .TxtFirmwareDate.Text = Cell(Row, "FirmwareDate")
            .txtTimeStamp.Text = Cell(Row, "TimeStamp")
            .txtNotes.Text = Cell(Row, "Notes")
        End With
    End Sub

End Class
