Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Reads configuration blocks back into their classes, the inverse of BuildOutSMS. A block is found
''' by its header ("KX1 ", "KXP 13,", "MK12 " ...), and its fields are assigned in the order the
''' block class declares them, which is the order the builder writes them. Fields the builder
''' leaves empty or does not write (KX1 Firmware/Serialnumber, KX5 ManualAPNConState and then
''' AutomaticAPN, AutomaticAPNConState, APNDBDate) are read from those positions; the handset answers
''' "#GIT" with "GIT hash,date,telitversion". Values are kept as they come,
''' "%" included; a field missing at the end of a shorter variant keeps the class default, and so
''' does an Integer field that is empty. The three forms:
''' SMS: the handset's reply "GXQ;KX1 f1,f2,...;KX2 ...;" (several blocks in one text),
''' ISM: one reply line starting with the header, "KX1 f1,f2,...;" (the ";" may be missing),
''' XMLFile: the command text SaveConfigToXML stored, "pw;&amp;KX1 f1,f2,...;" or
''' "pw;&amp;MK0 id,name;&amp;MK1 id,name;".
''' Uses only the block classes and MainForm.ConfigReplyType, so HandsetImport compiles this file too.
''' </summary>
Public Class ParseIncommingKXData

    ' A following block begins with ";" (";&" in a stored command), its name and a space.
    Private Shared ReadOnly NextBlockHeader As New Regex(";&?(KX[0-9A-Z]*|MK[0-9]+|GIT|GP1|IMSI) ")

    ''' <summary>
    ''' Returns the fields of the block named by Header, or Nothing when Text does not hold it. The
    ''' block runs to the next block's header or to the end of Text, where one closing ";" is dropped.
    ''' Groups end with ";" (KX7, KX9, KXF, KXS), fields with ","; with GroupSize set, a group gives
    ''' at most that many fields and its last one keeps the rest, commas included.
    ''' </summary>
    Private Shared Function FindFields(Text As String, ReplyType As MainForm.ConfigReplyType, Header As String, GroupSize As Integer) As List(Of String)
        If Text Is Nothing Then Return Nothing
        Text = Text.TrimEnd(ChrW(13), ChrW(10))
        Dim Start As Integer
        If ReplyType = MainForm.ConfigReplyType.ISM Then
            If Not Text.StartsWith(Header, StringComparison.Ordinal) Then Return Nothing
            Start = Header.Length
        Else
            Dim Marker As String = If(ReplyType = MainForm.ConfigReplyType.XMLFile, ";&", ";") & Header
            Start = Text.IndexOf(Marker, StringComparison.Ordinal)
            If Start < 0 Then Return Nothing
            Start += Marker.Length
        End If
        Dim NextBlock As Match = NextBlockHeader.Match(Text, Start)
        Dim Body As String
        If NextBlock.Success Then
            Body = Text.Substring(Start, NextBlock.Index - Start)
        Else
            Body = Text.Substring(Start)
            If Body.EndsWith(";") Then Body = Body.Substring(0, Body.Length - 1)
        End If
        Dim Fields As New List(Of String)
        For Each Group As String In Body.Split(";"c)
            Fields.AddRange(If(GroupSize = 0, Group.Split(","c), Group.Split(New Char() {","c}, GroupSize)))
        Next
        Return Fields
    End Function

    ''' <summary>
    ''' Builds a T from the block named by Header. The value fields are taken in declaration order
    ''' (metadata order); the Boolean flags NeedsToBeSend and IsAcknowledgedFromDevice are not part
    ''' of the text. A block that is absent gives a T with its defaults.
    ''' </summary>
    Private Shared Function SplitBlock(Of T As New)(Text As String, ReplyType As MainForm.ConfigReplyType, Header As String, Optional GroupSize As Integer = 0) As T
        Dim Block As New T
        Dim Fields As List(Of String) = FindFields(Text, ReplyType, Header, GroupSize)
        If Fields Is Nothing Then Return Block
        Dim Members() As FieldInfo = GetType(T).GetFields().Where(Function(f) f.FieldType IsNot GetType(Boolean)).OrderBy(Function(f) f.MetadataToken).ToArray()
        For i As Integer = 0 To Math.Min(Fields.Count, Members.Length) - 1
            If Members(i).FieldType Is GetType(Integer) Then
                Dim Number As Integer
                If Integer.TryParse(Fields(i), Number) Then Members(i).SetValue(Block, Number)
            Else
                Members(i).SetValue(Block, Fields(i))
            End If
        Next
        Return Block
    End Function

    Public Function SplitKX1(Text As String, ReplyType As MainForm.ConfigReplyType) As KX1
        Return SplitBlock(Of KX1)(Text, ReplyType, "KX1 ")
    End Function

    Public Function SplitKX2(Text As String, ReplyType As MainForm.ConfigReplyType) As KX2
        Return SplitBlock(Of KX2)(Text, ReplyType, "KX2 ")
    End Function

    Public Function SplitKX3(Text As String, ReplyType As MainForm.ConfigReplyType) As KX3
        Return SplitBlock(Of KX3)(Text, ReplyType, "KX3 ")
    End Function

    Public Function SplitKX4(Text As String, ReplyType As MainForm.ConfigReplyType) As KX4
        Return SplitBlock(Of KX4)(Text, ReplyType, "KX4 ")
    End Function

    Public Function SplitKX5(Text As String, ReplyType As MainForm.ConfigReplyType) As KX5
        Return SplitBlock(Of KX5)(Text, ReplyType, "KX5 ")
    End Function

    Public Function SplitKX6(Text As String, ReplyType As MainForm.ConfigReplyType) As KX6
        Return SplitBlock(Of KX6)(Text, ReplyType, "KX6 ")
    End Function

    ' KX7 separates its fields with ";": the POSIX time zone holds commas.
    Public Function SplitKX7(Text As String, ReplyType As MainForm.ConfigReplyType) As KX7
        Return SplitBlock(Of KX7)(Text, ReplyType, "KX7 ", 1)
    End Function

    Public Function SplitKX8(Text As String, ReplyType As MainForm.ConfigReplyType) As KX8
        Return SplitBlock(Of KX8)(Text, ReplyType, "KX8 ")
    End Function

    ' Five groups of type, reason and location set; a GPS location set is "lat,long,range".
    Public Function SplitKX9(Text As String, ReplyType As MainForm.ConfigReplyType) As KX9
        Return SplitBlock(Of KX9)(Text, ReplyType, "KX9 ", 3)
    End Function

    Public Function SplitKXP1(Text As String, ReplyType As MainForm.ConfigReplyType) As KXP1
        Return SplitBlock(Of KXP1)(Text, ReplyType, "KXP 1,")
    End Function

    Public Function SplitKXP7(Text As String, ReplyType As MainForm.ConfigReplyType) As KXP7
        Return SplitBlock(Of KXP7)(Text, ReplyType, "KXP 7,")
    End Function

    Public Function SplitKXP13(Text As String, ReplyType As MainForm.ConfigReplyType) As KXP13
        Return SplitBlock(Of KXP13)(Text, ReplyType, "KXP 13,")
    End Function

    Public Function SplitKXS(Text As String, ReplyType As MainForm.ConfigReplyType) As KXS
        Return SplitBlock(Of KXS)(Text, ReplyType, "KXS ")
    End Function

    Public Function SplitKXF(Text As String, ReplyType As MainForm.ConfigReplyType) As KXF
        Return SplitBlock(Of KXF)(Text, ReplyType, "KXF ")
    End Function

    Public Function SplitKXVC(Text As String, ReplyType As MainForm.ConfigReplyType) As KXVC
        Return SplitBlock(Of KXVC)(Text, ReplyType, "KXVC ")
    End Function

    Public Function SplitKXG(Text As String, ReplyType As MainForm.ConfigReplyType) As KXG
        Return SplitBlock(Of KXG)(Text, ReplyType, "KXG ")
    End Function

    Public Function SplitKXT(Text As String, ReplyType As MainForm.ConfigReplyType) As KXT
        Return SplitBlock(Of KXT)(Text, ReplyType, "KXT ")
    End Function

    Public Function SplitKXA1(Text As String, ReplyType As MainForm.ConfigReplyType) As KXA1
        Return SplitBlock(Of KXA1)(Text, ReplyType, "KXA1 ")
    End Function

    Public Function SplitKXA2(Text As String, ReplyType As MainForm.ConfigReplyType) As KXA2
        Return SplitBlock(Of KXA2)(Text, ReplyType, "KXA2 ")
    End Function

    Public Function SplitKXB(Text As String, ReplyType As MainForm.ConfigReplyType) As KXB
        Return SplitBlock(Of KXB)(Text, ReplyType, "KXB ")
    End Function

    Public Function SplitKXC1(Text As String, ReplyType As MainForm.ConfigReplyType) As KXC1
        Return SplitBlock(Of KXC1)(Text, ReplyType, "KXC1 ")
    End Function

    Public Function SplitKXC2(Text As String, ReplyType As MainForm.ConfigReplyType) As KXC2
        Return SplitBlock(Of KXC2)(Text, ReplyType, "KXC2 ")
    End Function

    Public Function SplitKXD(Text As String, ReplyType As MainForm.ConfigReplyType) As KXD
        Return SplitBlock(Of KXD)(Text, ReplyType, "KXD ")
    End Function

    ' The handset's answer to "#GIT": "GIT hash,date,telitversion" (date in unix seconds).
    Public Function SplitGIT(Text As String, ReplyType As MainForm.ConfigReplyType) As GIT
        Return SplitBlock(Of GIT)(Text, ReplyType, "GIT ")
    End Function

    Public Function SplitGP1(Text As String, ReplyType As MainForm.ConfigReplyType) As GP1
        Return SplitBlock(Of GP1)(Text, ReplyType, "GP1 ")
    End Function

    Public Function SplitMK0(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK0 ")
    End Function

    Public Function SplitMK1(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK1 ")
    End Function

    Public Function SplitMK2(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK2 ")
    End Function

    Public Function SplitMK3(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK3 ")
    End Function

    Public Function SplitMK4(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK4 ")
    End Function

    Public Function SplitMK5(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK5 ")
    End Function

    Public Function SplitMK6(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK6 ")
    End Function

    Public Function SplitMK7(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK7 ")
    End Function

    Public Function SplitMK8(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK8 ")
    End Function

    Public Function SplitMK9(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK9 ")
    End Function

    Public Function SplitMK10(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK10 ")
    End Function

    Public Function SplitMK11(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK11 ")
    End Function

    Public Function SplitMK12(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK12 ")
    End Function

    Public Function SplitMK13(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK13 ")
    End Function

    Public Function SplitMK14(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK14 ")
    End Function

    Public Function SplitMK15(Text As String, ReplyType As MainForm.ConfigReplyType) As MK
        Return SplitBlock(Of MK)(Text, ReplyType, "MK15 ")
    End Function

End Class
