' Saves the handset configuration shown on the main form to an XML file as a single row in one
' DataTable. Each KX, MK, KXP and GP1 column holds the string returned by the matching BuildOutSMS
' builder. Each builder is given the form's current setting object and the device password, so the
' file stores built outgoing messages rather than raw fields. MainForm text boxes and check boxes
' supply the serial number, firmware details, notes, timestamp and option flags. The table is
' written with DataTable.WriteXml, and the Boolean result tells the caller whether the write
' succeeded.
Partial Public Class FileOperations

    Private ObjParseIncommingKXData As New ParseIncommingKXData

    Public Function SaveConfigToXML(Filename As String) As Boolean
        Dim CD As New DataTable
        ' WriteXml throws when a DataTable has no name, so the name must be set here. The name
        ' also becomes the element that wraps the row in the file.
        CD.TableName = "ShaloshConfigData"
        ' Columns created from a name alone are String columns, so every value is stored as text,
        ' flags included. The order of these columns sets the element order in the XML; the order
        ' of the assignments below does not.
        CD.Columns.Add(New DataColumn("DataSetVersion"))
        CD.Columns.Add(New DataColumn("SerialNumber"))
        CD.Columns.Add(New DataColumn("KX1"))
        CD.Columns.Add(New DataColumn("KX2"))
        CD.Columns.Add(New DataColumn("KX3"))
        CD.Columns.Add(New DataColumn("KX4"))
        CD.Columns.Add(New DataColumn("KX5"))
        CD.Columns.Add(New DataColumn("KX6"))
        CD.Columns.Add(New DataColumn("KX7"))
        CD.Columns.Add(New DataColumn("KX8"))
        CD.Columns.Add(New DataColumn("KX9"))
        CD.Columns.Add(New DataColumn("MK0"))
        CD.Columns.Add(New DataColumn("MK2"))
        CD.Columns.Add(New DataColumn("MK4"))
        CD.Columns.Add(New DataColumn("MK6"))
        CD.Columns.Add(New DataColumn("MK8"))
        CD.Columns.Add(New DataColumn("MK10"))
        CD.Columns.Add(New DataColumn("MK12"))
        CD.Columns.Add(New DataColumn("MK14"))
        CD.Columns.Add(New DataColumn("KXP1"))
        CD.Columns.Add(New DataColumn("KXP7"))
        CD.Columns.Add(New DataColumn("KXP13"))
        CD.Columns.Add(New DataColumn("KXF"))
        CD.Columns.Add(New DataColumn("KXG"))
        CD.Columns.Add(New DataColumn("KXS"))
        CD.Columns.Add(New DataColumn("KXT"))
        CD.Columns.Add(New DataColumn("KXA1"))
        CD.Columns.Add(New DataColumn("KXA2"))
        CD.Columns.Add(New DataColumn("KXB"))
        CD.Columns.Add(New DataColumn("KXC1"))
        CD.Columns.Add(New DataColumn("KXC2"))
        CD.Columns.Add(New DataColumn("KXD"))
        CD.Columns.Add(New DataColumn("KXVC"))
        CD.Columns.Add(New DataColumn("GIT"))
        CD.Columns.Add(New DataColumn("GP1"))
        CD.Columns.Add(New DataColumn("UseAdvPhonebook"))
        CD.Columns.Add(New DataColumn("UsePlainTextBeacons"))
        CD.Columns.Add(New DataColumn("DeviceIsEcoline"))
        CD.Columns.Add(New DataColumn("DeviceIsEcoline2"))
        CD.Columns.Add(New DataColumn("TimeStamp"))
        CD.Columns.Add(New DataColumn("FirmwareHash"))
        CD.Columns.Add(New DataColumn("FirmwareDate"))
        CD.Columns.Add(New DataColumn("Notes"))

        ' NewRow only creates a row that matches the schema. The row becomes part of the table,
        ' and so of the output, only at Rows.Add further down.
        Dim NewConfigRow As DataRow = CD.NewRow

        ' A fixed format marker written on every save, whatever the form contains.
        NewConfigRow.Item("DataSetVersion") = "23"
        NewConfigRow.Item("SerialNumber") = MainForm.TxtDeviceSerialNumber.Text
        NewConfigRow.Item("FirmwareHash") = MainForm.TxtFirmwareHash.Text
        NewConfigRow.Item("FirmwareDate") = MainForm.TxtFirmwareDate.Text
        ' Every builder receives the form's current password, so the stored strings depend on it
        ' as well as on the setting objects. Some builders also take check-box options, which
        ' changes the message they produce.
        NewConfigRow.Item("KX1") = BuildOutSMS.BuildKX1OutSMS(MainForm.KX1Out, MainForm.PasswordToAccessDevice, MainForm.ChkOverrideSMSC.Checked)
        NewConfigRow.Item("KX2") = BuildOutSMS.BuildKX2OutSMS(MainForm.KX2Out, MainForm.PasswordToAccessDevice, MainForm.ChkUseAdvPhonebook.Checked, MainForm.ChkDeviceIsEcoPlus.Checked)
        NewConfigRow.Item("KX3") = BuildOutSMS.BuildKX3OutSMS(MainForm.KX3Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KX4") = BuildOutSMS.BuildKX4OutSMS(MainForm.KX4Out, MainForm.PasswordToAccessDevice, MainForm.ChkUseAdvPhonebook.Checked, MainForm.ChkDeviceIsEcoPlus.Checked)
        NewConfigRow.Item("KX5") = BuildOutSMS.BuildKX5OutSMS(MainForm.KX5Out, MainForm.PasswordToAccessDevice, MainForm.ChkDeviceIsEcoPlus.Checked)
        NewConfigRow.Item("KX6") = BuildOutSMS.BuildKX6OutSMS(MainForm.KX6Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KX7") = BuildOutSMS.BuildKX7OutSMS(MainForm.KX7Out, MainForm.PasswordToAccessDevice, MainForm.ChkDeviceIsEco.Checked, MainForm.ChkDeviceIsEcoPlus.Checked)
        NewConfigRow.Item("KX8") = BuildOutSMS.BuildKX8OutSMS(MainForm.KX8Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KX9") = BuildOutSMS.BuildKX9OutSMS(MainForm.KX9Out, MainForm.PasswordToAccessDevice)
        ' Each MK column packs two consecutive settings; for example, MK0 combines MK0Out and
        ' MK1Out. Eight columns therefore cover MK0 through MK15.
        NewConfigRow.Item("MK0") = BuildOutSMS.BuildMK0OutSMS(MainForm.MK0Out, MainForm.MK1Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK2") = BuildOutSMS.BuildMK2OutSMS(MainForm.MK2Out, MainForm.MK3Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK4") = BuildOutSMS.BuildMK4OutSMS(MainForm.MK4Out, MainForm.MK5Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK6") = BuildOutSMS.BuildMK6OutSMS(MainForm.MK6Out, MainForm.MK7Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK8") = BuildOutSMS.BuildMK8OutSMS(MainForm.MK8Out, MainForm.MK9Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK10") = BuildOutSMS.BuildMK10OutSMS(MainForm.MK10Out, MainForm.MK11Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK12") = BuildOutSMS.BuildMK12OutSMS(MainForm.MK12Out, MainForm.MK13Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("MK14") = BuildOutSMS.BuildMK14OutSMS(MainForm.MK14Out, MainForm.MK15Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXP1") = BuildOutSMS.BuildKXP1OutSMS(MainForm.KXP1Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXP7") = BuildOutSMS.BuildKXP7OutSMS(MainForm.KXP7Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXP13") = BuildOutSMS.BuildKXP13OutSMS(MainForm.KXP13Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXF") = BuildOutSMS.BuildKXFOutSMS(MainForm.KXFOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXG") = BuildOutSMS.BuildKXGOutSMS(MainForm.KXGOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXS") = BuildOutSMS.BuildKXSOutSMS(MainForm.KXSOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXT") = BuildOutSMS.BuildKXTOutSMS(MainForm.KXTOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXA1") = BuildOutSMS.BuildKXA1OutSMS(MainForm.KXA1Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXA2") = BuildOutSMS.BuildKXA2OutSMS(MainForm.KXA2Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXB") = BuildOutSMS.BuildKXBOutSMS(MainForm.KXBOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXC1") = BuildOutSMS.BuildKXC1OutSMS(MainForm.KXC1Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXC2") = BuildOutSMS.BuildKXC2OutSMS(MainForm.KXC2Out, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXD") = BuildOutSMS.BuildKXDOutSMS(MainForm.KXDOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("KXVC") = BuildOutSMS.BuildKXVCOutSMS(MainForm.KXVCOut, MainForm.PasswordToAccessDevice)
        NewConfigRow.Item("GP1") = BuildOutSMS.BuildGP1OutSMS(MainForm.GP1Out, MainForm.PasswordToAccessDevice)
        ' GIT stores the FirmwareHash property of GITOut directly instead of a built message. It
        ' is assigned after GP1 even though its column comes first, which has no effect because
        ' items are set by name.
        NewConfigRow.Item("GIT") = MainForm.GITOut.FirmwareHash

        NewConfigRow.Item("TimeStamp") = MainForm.txtTimeStamp.Text
        NewConfigRow.Item("Notes") = MainForm.txtNotes.Text
        ' Check boxes are saved as "1" or "0" strings. ChkUseAdvPhonebook and ChkDeviceIsEcoPlus
        ' are recorded here as flags and have also already shaped the KX2, KX4, KX5 and KX7
        ' messages above.
        If MainForm.ChkUseAdvPhonebook.Checked Then
            NewConfigRow.Item("UseAdvPhonebook") = "1"
        Else
            NewConfigRow.Item("UseAdvPhonebook") = "0"
        End If
        If MainForm.chkUsePlaintextBeacons.Checked Then
            NewConfigRow.Item("UsePlainTextBeacons") = "1"
        Else
            NewConfigRow.Item("UsePlainTextBeacons") = "0"
        End If
        If MainForm.ChkDeviceIsEco.Checked Then
            NewConfigRow.Item("DeviceIsEcoline") = "1"
        Else
            NewConfigRow.Item("DeviceIsEcoline") = "0"
        End If

        ' The DeviceIsEcoline2 column is filled from ChkDeviceIsEcoPlus.
        If MainForm.ChkDeviceIsEcoPlus.Checked Then
            NewConfigRow.Item("DeviceIsEcoline2") = "1"
        Else
            NewConfigRow.Item("DeviceIsEcoline2") = "0"
        End If

        ' The row must be added before WriteXml runs; otherwise none of the row's values would
        ' reach the file.
        CD.Rows.Add(NewConfigRow)
        Try
            ' With no XmlWriteMode given, only the data is written, without an inline schema. Any
            ' exception, such as a bad path or denied access, ends the save with False and passes
            ' no details to the caller.
            CD.WriteXml(Filename)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Class
