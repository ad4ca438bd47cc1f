Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Handset_Config

''' <summary>Block values for the parser tests.</summary>
Friend Module KXBlockValues

    ''' <summary>The text fields of a block class (the Boolean flags are not sent).</summary>
    Public Function ValueFields(t As Type) As FieldInfo()
        ' Boolean fields are left out both when filling and when comparing.
        Return t.GetFields().Where(Function(f) f.FieldType IsNot GetType(Boolean)).ToArray()
    End Function

    ''' <summary>A new T whose every text field holds a value of its own: tag &amp; n or 100 + n.</summary>
    Public Function Filled(Of T As New)(tag As String) As T
        Dim block As New T
        ' n counts every text field, so the values within a block stay distinct: with tag "a" the
        ' first two fields get "a1" and "a2", and an Integer third field gets 103.
        Dim n = 0
        For Each f In ValueFields(GetType(T))
            n += 1
            ' CObj gives both branches the type Object, so an Integer field receives a boxed
            ' Integer rather than a string.
            f.SetValue(block, If(f.FieldType Is GetType(Integer), CObj(100 + n), tag & n))
        Next
        Return block
    End Function

    ''' <summary>Names "Block.Field: built / parsed" for each field of parsed that differs from built.</summary>
    Public Function Differences(name As String, built As Object, parsed As Object, Optional skip As String = "") As IEnumerable(Of String)
        ' Equals(Object, Object) compares boxed values by value. An empty skip splits into one
        ' empty name, which matches no field.
        Return From f In ValueFields(built.GetType()) Where Not skip.Split(" "c).Contains(f.Name) AndAlso Not Equals(f.GetValue(built), f.GetValue(parsed))
               Select $"{name}.{f.Name}: {f.GetValue(built)} / {f.GetValue(parsed)}"
    End Function

End Module

Public Class ParseKXDataTests

    <Fact>
    Public Sub SplittingWhatBuildOutSMSBuildsGivesBackItsValuesInAllThreeForms()
        Const pw = "4711"
        Dim kx7 = Filled(Of KX7)("g")
        ' Replaced by a real value containing commas, slashes and signs, which the parser must
        ' give back whole.
        kx7.PosixTimeZone = "CET-1CEST,M3.5.0/2,M10.5.0/3"
        Dim kx9 = Filled(Of KX9)("i")
        kx9.GeoFencingLocationSet2 = "48.1,11.5,200"
        Dim kx1 = Filled(Of KX1)("a"), kx2 = Filled(Of KX2)("b"), kx4 = Filled(Of KX4)("d"), kx5 = Filled(Of KX5)("e")
        ' Sixteen MK blocks with alternating tags, so the two blocks in one text differ.
        Dim mk = Enumerable.Range(0, 16).Select(Function(n) Filled(Of MK)(If(n Mod 2 = 0, "m", "n"))).ToArray()
        ' Fields that the built KX1 and KX5 texts do not carry, since the handset fills them (see
        ' the check at the end).
        Const kx1Device = "Firmware Serialnumber", kx5Device = "ManualAPNConState AutomaticAPN AutomaticAPNConState APNDBDate"

        ' Names of the blocks in one built text, the text, the blocks it was built from, fields it does not carry.
        Dim cases As New List(Of (Names As String, Text As String, Blocks As Object(), Skip As String)) From {
            ("KX1", BuildOutSMS.BuildKX1OutSMS(kx1, pw, True), {kx1}, kx1Device),
            ("KX2", BuildOutSMS.BuildKX2OutSMS(kx2, pw, False, True), {kx2}, ""),
            ("KX2", BuildOutSMS.BuildKX2OutSMS(kx2, pw, True, False), {kx2}, "VoiceCallRedKey VoiceCallGreenKey VoiceCallBlackKey SMSDestination1 SMSType VoiceCallAlternativeActive VoiceCallAlternativeNumber VoiceCallSpamFilter"),
            ("KX4", BuildOutSMS.BuildKX4OutSMS(kx4, pw, False, True), {kx4}, ""),
            ("KX4", BuildOutSMS.BuildKX4OutSMS(kx4, pw, True, False), {kx4}, "CallSOSNumber SMSLanguage CentralCallbackNumber AutomaticCallAccept MuteOnAlarmBitmask HostageMuteMode AutomaticSwitchOnTime"),
            ("KX5", BuildOutSMS.BuildKX5OutSMS(kx5, pw, True), {kx5}, kx5Device),
            ("KX5", BuildOutSMS.BuildKX5OutSMS(kx5, pw, False), {kx5}, kx5Device & " ManualAPNUsername ManualAPNPassword UseOnlyManualAPN"),
            ("KX7", BuildOutSMS.BuildKX7OutSMS(kx7, pw, True, True), {kx7}, ""),
            ("KX7", BuildOutSMS.BuildKX7OutSMS(kx7, pw, True, False), {kx7}, "SwitchOnWithRedButton EscapeTimeout EscapeInterval StopOnAck EscapePreAlarm AllwaysHandsfree"),
            ("KX9", BuildOutSMS.BuildKX9OutSMS(kx9, pw), {kx9}, "")}
        ' These builders take only the block and the password, so they are found by name through
        ' reflection.
        For Each blockName In "KX3 KX6 KX8 KXP1 KXP7 KXP13 KXA1 KXA2 KXB KXC1 KXC2 KXD KXF KXG KXVC KXS KXT GP1".Split(" "c)
            Dim t = GetType(KX1).Assembly.GetType("Handset_Config." & blockName)
            ' Filled is made generic at run time, because the type is known only from its name.
            Dim block = GetType(KXBlockValues).GetMethod("Filled").MakeGenericMethod(t).Invoke(Nothing, {"k"})
            Dim text = CStr(GetType(BuildOutSMS).GetMethod("Build" & blockName & "OutSMS").Invoke(Nothing, {block, pw}))
            ' KX8 is the only one of these blocks with fields left out of the comparison.
            cases.Add((blockName, text, {block}, If(blockName = "KX8", "PressureAdjustValue SerialNumberOfPressureReferenceStation", "")))
        Next
        ' Each MK builder takes two blocks, so n = 0, 2, ..., 14 covers all sixteen blocks in
        ' eight texts.
        For n = 0 To 14 Step 2
            Dim text = CStr(GetType(BuildOutSMS).GetMethod("BuildMK" & n & "OutSMS").Invoke(Nothing, {mk(n), mk(n + 1), pw}))
            cases.Add(($"MK{n} MK{n + 1}", text, {mk(n), mk(n + 1)}, ""))
        Next

        Dim parser As New ParseIncommingKXData
        Dim wrong As New List(Of String)
        For Each c In cases
            ' The handset's reply drops the password and the "&": "KX1 f1,...;" or "MK0 id,name;MK1 id,name;".
            Dim reply = c.Text.Substring(pw.Length + 2).Replace(";&", ";")
            ' Splits just before each "MK<number> " that follows a ";", so an MK pair gives one
            ' ISM line per block; any other reply stays whole in ismLines(0).
            Dim ismLines = Regex.Split(reply, "(?<=;)(?=MK\d+ )")
            Dim names = c.Names.Split(" "c)
            For i = 0 To names.Length - 1
                Dim split = GetType(ParseIncommingKXData).GetMethod("Split" & names(i))
                ' Each block is parsed from three inputs: the reply wrapped as an SMS between
                ' "GXQ;" and a trailing KXT block, the ISM line of that block alone, and the built
                ' text unchanged for XMLFile.
                For Each form In {(MainForm.ConfigReplyType.SMS, "GXQ;" & reply & "KXT z;"),
                                  (MainForm.ConfigReplyType.ISM, ismLines(i)),
                                  (MainForm.ConfigReplyType.XMLFile, c.Text)}
                    Dim parsed = split.Invoke(parser, {form.Item2, form.Item1})
                    ' The result must be of the block's own type before its fields are compared.
                    Assert.IsType(c.Blocks(i).GetType(), parsed)
                    ' Differences from all cases are collected first, so one failing run lists
                    ' every wrong field at once.
                    wrong.AddRange(Differences($"{names(i)} ({form.Item1}, {c.Text})", c.Blocks(i), parsed, c.Skip))
                Next
            Next
        Next
        Assert.Empty(wrong)

        ' Fields only the handset fills stand in the places the builder leaves for them.
        Const deviceReply = "GXQ;KX1 Anna,+41790000001,,1,0,2,3,ABCDE,1700000000,FW 1.2,GX4711;GIT 2422a03f,1545212467,12.00.604;"
        Dim deviceKX1 = parser.SplitKX1(deviceReply, MainForm.ConfigReplyType.SMS)
        Dim git = parser.SplitGIT(deviceReply, MainForm.ConfigReplyType.SMS)
        Assert.Equal({"1700000000", "FW 1.2", "GX4711"}, {deviceKX1.Time, deviceKX1.Firmware, deviceKX1.Serialnumber})
        Assert.Equal({"2422a03f", "1545212467", "12.00.604"}, {git.FirmwareHash, git.FirmwareDate, git.TelitFirmwareVersion})
    End Sub

End Class
