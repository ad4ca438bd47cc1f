' Renders a handset's stored configuration as a printable PDF sheet with PDFsharp.
' GenerateConfigPDF_AdvPhonebook opens the first page, calls the section writers in a fixed order
' and then saves the document under the container's filename. Each section writer reads settings
' from the PDFWriterContainer, turns codes such as "%", "0" or single letters into readable
' phrases, and sends them through WriteHeaderLine and WriteNormalLine. The line height, the pen
' position y and the XGraphics object are passed ByRef through every call. As a result each
' section continues where the previous one stopped, and a page break taken inside WriteNormalLine
' is seen by all later drawing. Under Mono, a font resolver backed by Liberation Sans supplies the
' font data.
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' Keeps one PdfDocument, its current page and a running page number as instance fields. None of
''' them is reset by GenerateConfigPDF_AdvPhonebook, so a second call on the same object adds pages
''' to the document already built and continues the numbering.
''' </summary>
Public Class WritePDF
    ''' <summary>
    ''' Body text font. Its height, read once in GenerateConfigPDF_AdvPhonebook, is the unit for all
    ''' vertical spacing on the sheet: 1.1 heights per normal line and 2 heights above and below
    ''' each section header.
    ''' </summary>
    Private ReadOnly font_normal As New XFont("Arial", 8)
    ''' <summary>
    ''' Used only by WriteTopHeaderLine for the page title, which repeats at the top of every page.
    ''' </summary>
    Private ReadOnly font_top_header As New XFont("Arial", 12, XFontStyle.Underline)
    ''' <summary>
    ''' Section title font, used only by WriteHeaderLine.
    ''' </summary>
    Private ReadOnly font_section_header As New XFont("Arial", 10, XFontStyle.Underline)
    ''' <summary>
    ''' The page created here is never drawn on. GenerateConfigPDF_AdvPhonebook replaces it with
    ''' document.AddPage before drawing, and WriteNormalLine replaces it again on each page break.
    ''' </summary>
    Private page As New PdfPage
    Private document As New PdfDocument
    ''' <summary>
    ''' Printed in every page title. It starts at 1 and only WriteNormalLine raises it, once per new
    ''' page.
    ''' </summary>
    Private PageNumber As Integer = 1
    ''' <summary>
    ''' Under Mono PDFsharp cannot read font data through GDI, so "Arial" comes from its
    ''' metric-compatible Liberation Sans (Debian package fonts-liberation).
    ''' </summary>
    Shared Sub New()
        ' A shared constructor runs before the first instance is built, so the resolver is in
        ' place before the XFont instance fields above are created. Type.GetType finds
        ' "Mono.Runtime" only when running on Mono, so other runtimes keep PDFsharp's default font
        ' lookup. The setting is global and affects every PDFsharp user in the process.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New LiberationSansFontResolver
    End Sub
    ''' <summary>
    ''' Returns True when Save succeeds and False when Save throws. Only the save is guarded, so an
    ''' exception raised while a section is being built, for example a failed Long conversion in
    ''' AlarmRouting, reaches the caller instead of producing False.
    ''' </summary>
    Public Function GenerateConfigPDF_AdvPhonebook(LocalPDFWriterContainer As PDFWriterContainer) As Boolean

        ' Adds the first page to the shared document. Later pages are added only by
        ' WriteNormalLine when the pen passes the bottom limit.
        page = document.AddPage
        Dim gfx As XGraphics = XGraphics.FromPdfPage(page)
        ' Line height of the 8-point body font. For example, with a height of 10, each normal line
        ' advances y by 11 and each header adds 20 before and 20 after it. Results are rounded
        ' when stored back into the Integer y.
        Dim leadingspace As Double = font_normal.GetHeight()
        document.Info.Title = "Configuration sheet Cyvobex"
        ' X is the left margin for body text and matches the fixed x of 70 that WriteTopHeaderLine
        ' uses for the title. Y starts at the same top offset of 10 that WriteNormalLine uses
        ' after a page break.
        Dim X As Integer = 70
        Dim Y As Integer = 10
        ' The title is drawn at a fixed position, so y has to be moved below it by hand on the
        ' next line. WriteNormalLine repeats these same two steps when it starts a new page.
        WriteTopHeaderLine(leadingspace, gfx, $"Cyvobex configuration sheet, Page {PageNumber}")
        Y += (leadingspace * 2)
        ' The sections run in this order and share X, Y and gfx by reference. Each one starts
        ' where the previous one ended, and if one of them breaks the page, every later section
        ' draws on the new page.
        GeneralSection(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        AdvPhonebookVoice(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        AdvPhonebookSMS(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        AutomaticAlarms(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        AnsweringMachineRecognition(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        AlarmRouting(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        Lifecheck(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        Location(leadingspace, X, Y, gfx, LocalPDFWriterContainer)
        PlainTextBeacons(leadingspace, X, Y, gfx, LocalPDFWriterContainer)

        Try
            ' Writes the file to the path held in the container. Any failure, such as a bad path
            ' or a locked file, is swallowed and reported only as False.
            document.Save(LocalPDFWriterContainer.filename)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Prints the identity fields as they stand, with no translation of codes. Values from the
    ''' container are interpolated directly, so an unset value shows as whatever text the container
    ''' holds.
    ''' </summary>
    Private Sub GeneralSection(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        WriteHeaderLine(ls, x, y, gfx, $"General device data")
        WriteNormalLine(ls, x, y, gfx, $"Device's own phone number : {LocalPDFWriterContainer.KX1.OwnNumber}")
        WriteNormalLine(ls, x, y, gfx, $"Device's own name : {LocalPDFWriterContainer.KX1.DeviceName}")
        WriteNormalLine(ls, x, y, gfx, $"Serial number : {LocalPDFWriterContainer.Serialnumber}")
        WriteNormalLine(ls, x, y, gfx, $"Firmware : {LocalPDFWriterContainer.Firmware}")
        WriteNormalLine(ls, x, y, gfx, $"Timezone : {LocalPDFWriterContainer.Timezone}")
        WriteNormalLine(ls, x, y, gfx, $"Behavior in charger : {LocalPDFWriterContainer.ChargerBehavior}")
    End Sub
    ''' <summary>
    ''' Lists the 16 phonebook slots that have alarm voice call priorities, then the numbers bound
    ''' to the SOS, green and black buttons, then the numbers whose calls are auto-answered. Phone
    ''' numbers 1–6, 7–12 and 13–16 come from three different containers, KXP1, KXP7 and KXP13. The
    ''' per-slot flags come from KXVC and KXF.
    ''' </summary>
    Private Sub AdvPhonebookVoice(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""

        ' Builds one entry per slot by refilling the same anentry variable and appending it after
        ' each group of four assignments. The list order, slot 1 to slot 16, is the order in which
        ' lines are printed.
        Dim thesenumbers As New List(Of PhonebookEntrys)
        Dim anentry As New PhonebookEntrys
        anentry = New PhonebookEntrys
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot1
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer1
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter1
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot2
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer2
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter2
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot3
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer3
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter3
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot4
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer4
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter4
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot5
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer5
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter5
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot6
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer6
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter6
        thesenumbers.Add(anentry)

        ' Slots 7 to 12 take their numbers from KXP7 instead of KXP1. The priority and auto-answer
        ' flags still come from the same KXVC and KXF objects.
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot7
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer7
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter7
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot8
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer8
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter8
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot9
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer9
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter9
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot10
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer10
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter10
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot11
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer11
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter11
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot12
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer12
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter12
        thesenumbers.Add(anentry)

        ' Slots 13 to 16 take their numbers from KXP13. These four slots cannot be chosen for the
        ' SOS, green or black button below, because those mappings stop at slot 12.
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber13
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot13
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer13
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter13
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber14
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot14
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer14
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter14
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber15
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot15
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer15
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter15
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber16
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot16
        anentry.AutoAnswer = LocalPDFWriterContainer.KXF.Autoanswer16
        anentry.IsCenter = LocalPDFWriterContainer.KXF.IsCenter16
        thesenumbers.Add(anentry)

        WriteHeaderLine(ls, x, y, gfx, $"Voice calls (Advanced phonebook)")

        ' "%" marks a slot without an alarm call priority. Every other value, including an empty
        ' string, is printed as the priority.
        For Each instance As PhonebookEntrys In thesenumbers
            If instance.RedPrioSlot <> "%" Then
                WriteNormalLine(ls, x, y, gfx, $"{instance.Phonenumber} : Alarm phone call with prio {instance.RedPrioSlot}")
            End If
        Next

        ' SlotSOS holds a slot number as text. "1" to "6" map to KXP1, and "7" to "12" map to
        ' KXP7. Any other value that is not "%", such as "13", leaves instancenumber empty, so the
        ' line reads " : SOS phone call" with no number.
        If LocalPDFWriterContainer.KXVC.SlotSOS <> "%" Then
            Dim instancenumber As String = ""
            If LocalPDFWriterContainer.KXVC.SlotSOS = "1" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "2" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "3" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "4" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "5" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "6" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "7" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "8" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "9" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "10" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "11" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11
            ElseIf LocalPDFWriterContainer.KXVC.SlotSOS = "12" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12
            End If
            str = $"{instancenumber} : SOS phone call" : WriteNormalLine(ls, x, y, gfx, str)
        End If

        ' Same slot-to-number mapping as the SOS button, applied to the green button's slot. Slot
        ' "8", for example, prints KXP7.PhoneNumber8 followed by " : Green button phone call".
        If LocalPDFWriterContainer.KXVC.SlotGreen <> "%" Then
            Dim instancenumber As String = ""
            If LocalPDFWriterContainer.KXVC.SlotGreen = "1" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "2" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "3" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "4" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "5" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "6" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "7" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "8" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "9" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "10" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "11" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11
            ElseIf LocalPDFWriterContainer.KXVC.SlotGreen = "12" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12
            End If
            str = $"{instancenumber} : Green button phone call" : WriteNormalLine(ls, x, y, gfx, str)
        End If

        ' Same mapping again for the black button. The three blocks are independent, so one number
        ' can be listed for several buttons.
        If LocalPDFWriterContainer.KXVC.SlotBlack <> "%" Then
            Dim instancenumber As String = ""
            If LocalPDFWriterContainer.KXVC.SlotBlack = "1" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "2" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "3" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "4" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "5" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "6" Then
                instancenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "7" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "8" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "9" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "10" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "11" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11
            ElseIf LocalPDFWriterContainer.KXVC.SlotBlack = "12" Then
                instancenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12
            End If
            str = $"{instancenumber} : Black button phone call" : WriteNormalLine(ls, x, y, gfx, str)
        End If
        ' Adds one extra blank line between the button assignments and the auto-answer list.
        ' Unlike WriteNormalLine, this step does not check the page limit.
        y += (ls * 1.1)

        ' Only an AutoAnswer value of exactly "1" lists the number. IsCenter "1" appends the alarm
        ' permission to the same line, giving for example "<number> : Auto answer calls from this
        ' number and calls are allowed during alarm".
        For Each instance As PhonebookEntrys In thesenumbers
            If instance.AutoAnswer = "1" Then
                str = $"{instance.Phonenumber} : Auto answer calls from this number"
                If instance.IsCenter = "1" Then
                    str &= " and calls are allowed during alarm"
                End If
                WriteNormalLine(ls, x, y, gfx, str)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Describes, for each slot that takes part in alarm voice calls, how the device tells a person
    ''' from an answering machine. The description comes from that slot's DTMF tone code in KXG.
    ''' Slots are gathered in the same 1–16 order and from the same three number containers as the
    ''' voice section.
    ''' </summary>
    Private Sub AnsweringMachineRecognition(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""
        Dim customcode As String = ""
        Dim thesenumbers As New List(Of PhonebookEntrys)
        Dim anentry As New PhonebookEntrys
        anentry = New PhonebookEntrys
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot1
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot1
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot2
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot2
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot3
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot3
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot4
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot4
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot5
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot5
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot6
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot6
        thesenumbers.Add(anentry)

        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot7
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot7
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot8
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot8
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot9
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot9
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot10
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot10
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot11
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot11
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot12
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot12
        thesenumbers.Add(anentry)

        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber13
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot13
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot13
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber14
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot14
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot14
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber15
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot15
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot15
        thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber16
        anentry.AnswermachineCode = LocalPDFWriterContainer.KXG.DTMFToneSlot16
        anentry.RedPrioSlot = LocalPDFWriterContainer.KXVC.PrioRedPhoneSlot16
        thesenumbers.Add(anentry)

        WriteHeaderLine(ls, x, y, gfx, $"Answering machine recognition")

        For Each instance As PhonebookEntrys In thesenumbers
            ' A slot is listed only when it has a real alarm priority (not empty, not "%", not
            ' "0") and a number that is not "%". The DTMF code is not checked here, so a slot with
            ' an unknown code still gets a line.
            If instance.RedPrioSlot <> "" And instance.RedPrioSlot <> "%" And instance.RedPrioSlot <> "0" AndAlso instance.Phonenumber <> "%" Then
                str &= $"{instance.Phonenumber} : "
                ' An "H" prefix means a person must press a key. Replace removes every "H" in the
                ' code, so "H5" prints key 5.
                If instance.AnswermachineCode.StartsWith("H") Then
                    customcode = instance.AnswermachineCode.Replace("H", "")
                    str &= $"A human has to acknoledge the call with a press on key {customcode}"
                ElseIf instance.AnswermachineCode.StartsWith("M") Then
                    ' An "M" prefix describes cancellation by a machine tone. It is stripped the
                    ' same way, so "M3" prints tone 3.
                    customcode = instance.AnswermachineCode.Replace("M", "")
                    str &= $"A machine will cancel the call with a tone {customcode}"
                ElseIf instance.AnswermachineCode = "0" Then
                    str &= "No answer recognition active for this number"
                End If
                WriteNormalLine(ls, x, y, gfx, str)
            End If
            ' str builds each line with &=, so it must be cleared for every slot. Without this
            ' reset, the text of each listed slot would be prefixed with all the earlier ones.
            str = ""
        Next
    End Sub

    ''' <summary>
    ''' For every destination with a non-zero message priority, lists the status message types that
    ''' its routing bitmask enables. The 16 phonebook numbers take their masks from KXC1 (slots
    ''' 1–10) and KXC2 (slots 11–16). HTTP, TCP and ISM are added as pseudo-destinations with their
    ''' own masks and priorities.
    ''' </summary>
    Private Sub AlarmRouting(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim thesenumbers As New List(Of PhonebookEntrys)
        Dim anentry As New PhonebookEntrys
        anentry = New PhonebookEntrys
        ' Each line fills one entry and appends it. MessagePrio is the SMS priority from KXS, so
        ' the same value that controls the SMS section also decides whether a slot appears here.
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone1 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason1 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone2 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason2 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone3 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason3 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone4 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason4 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone5 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason5 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone6 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason6 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone7 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason7 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone8 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason8 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone9 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason9 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone10 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC1.AlarmReason10 : thesenumbers.Add(anentry)
        ' From slot 11 on, the masks are read from KXC2 instead of KXC1, while the numbers still
        ' follow the KXP7/KXP13 split. Keep both splits in mind when adding slots.
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone11 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason11 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone12 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason12 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber13 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone13 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason13 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber14 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone14 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason14 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber15 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone15 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason15 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber16 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone16 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReason16 : thesenumbers.Add(anentry)

        ' These labels stand in the Phonenumber field, so they pass the "%" check below and print
        ' as the destination name.
        anentry.Phonenumber = "HTTP server" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioHttp1 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReasonHTTP : thesenumbers.Add(anentry)
        anentry.Phonenumber = "TCP server" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioTCP : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReasonTCP : thesenumbers.Add(anentry)
        anentry.Phonenumber = "ISM network/gateway" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioISMGateway1 : anentry.AlarmRoutingBitmask = LocalPDFWriterContainer.KXC2.AlarmReasonISM : thesenumbers.Add(anentry)

        WriteHeaderLine(ls, x, y, gfx, $"Status message routing")

        For Each instance As PhonebookEntrys In thesenumbers
            ' Both conditions are needed: "%" marks an unused number and "0" a disabled priority.
            ' The bitmask itself is not checked, so an enabled destination with mask 0 prints its
            ' heading with no items under it.
            If instance.Phonenumber <> "%" And instance.MessagePrio <> "0" Then
                WriteNormalLine(ls, x, y, gfx, $"{instance.Phonenumber} receives the following message types:")
                ' The mask is converted to Long and ANDed with one bit per message type; any
                ' non-zero result counts as True. For example, a mask of 262148 (&H40004) prints
                ' "Alarm reset" and "Battery 0%". Lines come out in label order, not bit order.
                ' Text that cannot convert to Long throws here. x + 20 is an expression, so the
                ' ByRef parameter gets a temporary copy and the indent does not carry over.
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H4, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Alarm reset")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H400000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Allowed area left")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H40000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Battery 0%")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H2, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Battery 20%")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H2000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Battery low on beacon")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H80, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Black button pressed")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H800000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Crash")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H4000000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Device in charger")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H2000000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Device out of charger")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H8000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Device switch off")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H10000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Device switch on")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H8000000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Escape alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H40, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Green button pressed")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H20000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Lifecheck")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H1000000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Loss alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H400, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "No-motion alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H8, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Panic button alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H100, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Red button alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H4000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Sensor test failed")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H200000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "SOS button pressed")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H800, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Tilt alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H200, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Time alarm")
                If (CType(instance.AlarmRoutingBitmask, Long) And CType(&H1000, Long)) Then WriteNormalLine(ls, x + 20, y, gfx, "Watchman message")


            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws one body line at (x, y) and moves y down 1.1 line heights. Page breaks happen only
    ''' here. Because y and gfx are ByRef, a new page and its fresh graphics object replace the
    ''' caller's variables and are used by all later drawing.
    ''' </summary>
    Private Sub WriteNormalLine(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, str As String)
        ' The limit is checked before drawing, so a line can start at y up to 799. For example, at
        ' y = 795 the line is drawn and y moves past 800, and the next call opens a new page.
        If y >= 800 Then
            page = document.AddPage
            ' A new XGraphics is needed because each one draws onto a single page. Assigning it to
            ' the ByRef gfx makes the caller, and every section after it, draw on the new page.
            gfx = XGraphics.FromPdfPage(page)
            y = 10
            PageNumber += 1
            WriteTopHeaderLine(ls, gfx, $"Cyvobex configuration sheet, Page {PageNumber}")
            ' Restores the same starting offset GenerateConfigPDF_AdvPhonebook uses on the first
            ' page: the title at 10 plus two line heights.
            y += (ls * 2)
        End If
        ' TopLeft alignment makes (x, y) the upper-left corner of the text, so y counts from the
        ' top of the page.
        gfx.DrawString(str, font_normal, XBrushes.Black, x, y, XStringFormats.TopLeft)
        y += (ls * 1.1)
        str = ""

    End Sub

    ''' <summary>
    ''' Leaves two line heights of space, draws the underlined section title, then leaves two more.
    ''' It never checks the 800 limit, so a header near the bottom is drawn there and the break
    ''' happens on the next normal line.
    ''' </summary>
    Private Sub WriteHeaderLine(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, str As String)
        y += (ls * 2)
        gfx.DrawString(str, font_section_header, XBrushes.Black, x, y, XStringFormats.TopLeft)
        y += (ls * 2)
        str = ""
    End Sub

    ''' <summary>
    ''' Always draws at (70, 10) regardless of the current pen position. Callers must move y below
    ''' the title themselves, as both callers do by adding two line heights.
    ''' </summary>
    Private Sub WriteTopHeaderLine(ByRef ls As Double, ByRef gfx As XGraphics, str As String)
        gfx.DrawString(str, font_top_header, XBrushes.Black, 70, 10, XStringFormats.TopLeft)
        str = ""
    End Sub

    ''' <summary>
    ''' Lists how each destination receives outgoing alarm and status messages: data, data with
    ''' acknowledgement, or plain text in a language. It also lists the priority and, when set, the
    ''' HTTP destination URI. The same 16 phonebook slots plus HTTP, TCP and ISM are gathered in
    ''' order before printing.
    ''' </summary>
    Private Sub AdvPhonebookSMS(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        'Advanced Phonebook SMS
        Dim str As String = ""

        Dim thesenumbers As New List(Of PhonebookEntrys)
        Dim anentry As New PhonebookEntrys
        anentry = New PhonebookEntrys
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber1 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone1 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone1 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone1 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber2 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone2 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone2 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone2 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber3 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone3 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone3 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone3 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber4 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone4 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone4 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone4 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber5 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone5 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone5 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone5 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP1.PhoneNumber6 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone6 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone6 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone6 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber7 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone7 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone7 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone7 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber8 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone8 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone8 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone8 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber9 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone9 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone9 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone9 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber10 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone10 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone10 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone10 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber11 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone11 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone11 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone11 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP7.PhoneNumber12 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone12 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone12 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone12 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber13 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone13 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone13 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone13 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber14 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone14 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone14 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone14 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber15 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone15 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone15 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone15 : thesenumbers.Add(anentry)
        anentry.Phonenumber = LocalPDFWriterContainer.KXP13.PhoneNumber16 : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioSMSPhone16 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeSMSPhone16 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangSMSPhone16 : thesenumbers.Add(anentry)
        ' The HTTP, TCP and ISM entries use their own type, language and priority fields in KXS,
        ' and short labels instead of phone numbers.
        anentry.Phonenumber = "HTTP" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioHttp1 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeHttp1 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangHttp1 : thesenumbers.Add(anentry)
        anentry.Phonenumber = "TCP" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioTCP : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeTCP : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangTCP : thesenumbers.Add(anentry)
        anentry.Phonenumber = "ISM" : anentry.MessagePrio = LocalPDFWriterContainer.KXS.PrioISMGateway1 : anentry.TypeSMS = LocalPDFWriterContainer.KXS.TypeISMGateway1 : anentry.LangSMS = LocalPDFWriterContainer.KXS.LangISMGateway1 : thesenumbers.Add(anentry)

        WriteHeaderLine(ls, x, y, gfx, $"Outgoing alarm/status Message (Advanced phonebook)")

        For Each instance As PhonebookEntrys In thesenumbers
            ' TypeSMS "0" hides a destination. The "%" check used in other sections is not applied
            ' here, so an unused slot whose type is not "0" is still printed with its number text.
            If instance.TypeSMS <> "0" Then
                str = $"{instance.Phonenumber} : "
                ' "D" and "A" produce data messages. "P" adds a language. Any other type letter
                ' adds nothing, leaving only the number and priority.
                If instance.TypeSMS = "D" Then
                    str &= $"Data Message "
                ElseIf instance.TypeSMS = "A" Then
                    str &= $"Data Message with acknoledgement "
                ElseIf instance.TypeSMS = "P" Then
                    str &= "Plain text Message in "
                    ' Language codes "0" to "6" map to the seven names below. An unknown code
                    ' leaves "Plain text Message in " directly followed by the priority.
                    If instance.LangSMS = "0" Then
                        str &= "german "
                    ElseIf instance.LangSMS = "1" Then
                        str &= "english "
                    ElseIf instance.LangSMS = "2" Then
                        str &= "french "
                    ElseIf instance.LangSMS = "3" Then
                        str &= "dutch "
                    ElseIf instance.LangSMS = "4" Then
                        str &= "italian "
                    ElseIf instance.LangSMS = "5" Then
                        str &= "spanish "
                    ElseIf instance.LangSMS = "6" Then
                        str &= "turkish "
                    End If
                End If
                ' The priority is appended to every printed line. For example, type "P", language
                ' "1" and priority "2" give "<number> : Plain text Message in english Prio 2".
                str &= $"Prio {instance.MessagePrio}"
                WriteNormalLine(ls, x, y, gfx, str)
            End If
        Next
        ' The URI is printed only when it is neither "%" nor empty.
        If LocalPDFWriterContainer.KXA1.URI1 <> "%" And LocalPDFWriterContainer.KXA1.URI1 <> "" Then
            WriteNormalLine(ls, x, y, gfx, $"HTTP destination : {LocalPDFWriterContainer.KXA1.URI1}")
        End If

    End Sub

    ''' <summary>
    ''' Prints three groups: automatic alarm thresholds, alarm reset behavior, and other settings.
    ''' Numeric fields are printed raw, with their units named in the label. Coded fields are mapped
    ''' to words by explicit cases, and a value outside the known cases leaves the label without a
    ''' value.
    ''' </summary>
    Private Sub AutomaticAlarms(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""
        WriteHeaderLine(ls, x, y, gfx, "Automatic alarms")
        str = $"Pos down alarm delay (s) : {LocalPDFWriterContainer.KX3.TimeLimitPosDownAlarm}" : WriteNormalLine(ls, x, y, gfx, str)
        str = $"Non motion alarm delay (s) : {LocalPDFWriterContainer.KX3.TimeLimitNoMotionAlarm}" : WriteNormalLine(ls, x, y, gfx, str)
        str = $"Time alarm delay (s) : {LocalPDFWriterContainer.KX3.TimeLimitTimeAlarm}" : WriteNormalLine(ls, x, y, gfx, str)
        ' Only "1" and "2" produce a loss alarm line; any other value prints nothing about the
        ' loss alarm. The pre-alarm duration on the next line is printed in every case.
        If LocalPDFWriterContainer.KX7.LossAlarm = "1" Then
            str = $"Loss alarm with pre-alarm" : WriteNormalLine(ls, x, y, gfx, str)
        ElseIf LocalPDFWriterContainer.KX7.LossAlarm = "2" Then
            str = $"Loss alarm without pre-alarm" : WriteNormalLine(ls, x, y, gfx, str)
        End If
        str = $"Pre-alarm duration (s) : {LocalPDFWriterContainer.KX3.DurationPreAlarm}" : WriteNormalLine(ls, x, y, gfx, str)
        str = $"Red button push delay (s) : {LocalPDFWriterContainer.KX4.RedButtonPushAlarmDelay}" : WriteNormalLine(ls, x, y, gfx, str)
        str = "Crash alarm sensitivity : "
        ' Codes 0 to 3 map to off, high, moderate and low. The numbers run from most to least
        ' sensitive, so 1 is the highest setting.
        If LocalPDFWriterContainer.KX3.FallDetection = 0 Then
            str &= "off"
        ElseIf LocalPDFWriterContainer.KX3.FallDetection = 1 Then
            str &= "high"
        ElseIf LocalPDFWriterContainer.KX3.FallDetection = 2 Then
            str &= "moderate"
        ElseIf LocalPDFWriterContainer.KX3.FallDetection = 3 Then
            str &= "low"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"Pos down angle (deg) : {LocalPDFWriterContainer.KX7.PosdownAngle}" : WriteNormalLine(ls, x, y, gfx, str)
        str = $"Motion sensor sensitivity (milli g) : {LocalPDFWriterContainer.KX7.MotionSensitive}" : WriteNormalLine(ls, x, y, gfx, str)
        ' Only "1" means rotated; every other value, including unset ones, is reported as upright.
        If LocalPDFWriterContainer.KX8.Deviceturn90Deg = "1" Then
            str = $"Device is used 90 degrees rotated"
        Else
            str = $"Device is used in upright position"
        End If
        WriteNormalLine(ls, x, y, gfx, str)

        str = $"Alarm reset behavior"
        WriteHeaderLine(ls, x, y, gfx, str)
        str = "Alarm reset behavior : "
        ' Codes 0 to 3 select the reset rule. Another value prints "Alarm reset behavior : " with
        ' nothing after it.
        If LocalPDFWriterContainer.KX4.ResetPersonalAlarm = 0 Then
            str &= "automatic after center hangup"
        ElseIf LocalPDFWriterContainer.KX4.ResetPersonalAlarm = 1 Then
            str &= "every time"
        ElseIf LocalPDFWriterContainer.KX4.ResetPersonalAlarm = 2 Then
            str &= "when call is build with black button"
        ElseIf LocalPDFWriterContainer.KX4.ResetPersonalAlarm = 3 Then
            str &= "after center hangup with black button"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"Alarm reset black button push time (s) : {LocalPDFWriterContainer.KX3.DelayKeypressResetAlarm}" : WriteNormalLine(ls, x, y, gfx, str)

        str = $"Other settings"
        WriteHeaderLine(ls, x, y, gfx, str)
        str = $"Number of ringtones for automatic hook up : {LocalPDFWriterContainer.KX4.NumberOfRingTonesAutoHookUp}" : WriteNormalLine(ls, x, y, gfx, str)
        str = "Sensor test : "
        ' Code 2 means the sensor test is off. The repeat interval below is skipped only in that
        ' case, so an unknown code still prints an interval.
        If LocalPDFWriterContainer.KX4.Sensortest = 0 Then
            str &= "without beacon test"
        ElseIf LocalPDFWriterContainer.KX4.Sensortest = 1 Then
            str &= "include beacon test"
        ElseIf LocalPDFWriterContainer.KX4.Sensortest = 2 Then
            str &= "off"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        If LocalPDFWriterContainer.KX4.Sensortest <> 2 Then
            str = $"Sensor test repeat time (h) : {LocalPDFWriterContainer.KX3.IntervalSensortest}" : WriteNormalLine(ls, x, y, gfx, str)
        End If
        str = $"Time limit GSM/UMTS coverage loss (s) : {LocalPDFWriterContainer.KX3.TimeLimitNoService}" : WriteNormalLine(ls, x, y, gfx, str)

    End Sub
    ''' <summary>
    ''' Prints the lifecheck mode and only the settings that apply to it. The voice call number
    ''' appears only in voice mode (2), and the interval in any mode above 0. Manual lifecheck lines
    ''' follow whenever LifeCheckManual is not 0.
    ''' </summary>
    Private Sub Lifecheck(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""
        str = $"Lifecheck"
        WriteHeaderLine(ls, x, y, gfx, str)

        str = "Lifecheck mode: "
        If LocalPDFWriterContainer.KX3.LifeCheckModus = 0 Then
            str &= "off"
        ElseIf LocalPDFWriterContainer.KX3.LifeCheckModus = 1 Then
            str &= "SMS"
        ElseIf LocalPDFWriterContainer.KX3.LifeCheckModus = 2 Then
            str &= "Voice call"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        If LocalPDFWriterContainer.KX3.LifeCheckModus = 2 Then
            str = $"Lifecheck voice call number: {LocalPDFWriterContainer.KX3.LifeCheckVoiceCallNumber}"
            WriteNormalLine(ls, x, y, gfx, str)
        End If
        ' Any mode above 0 is treated as active, so an unknown positive code still prints an
        ' interval even though the mode line shows no mode name.
        If LocalPDFWriterContainer.KX3.LifeCheckModus > 0 Then
            str = $"Lifecheck interval (min): {LocalPDFWriterContainer.KX3.LifeCheckInterval}"
            WriteNormalLine(ls, x, y, gfx, str)
        End If

        If LocalPDFWriterContainer.KX3.LifeCheckManual <> 0 Then

            ' Values 1 and 2 choose the manual lifecheck text. Both warn that the black key then
            ' cannot place phone calls. The pre-warning time is printed for any non-zero value.
            If LocalPDFWriterContainer.KX3.LifeCheckManual = 1 Then
                str = $"Manual lifecheck like regular lifecheck (black key not useable for phone calls !)"
            ElseIf LocalPDFWriterContainer.KX3.LifeCheckManual = 2 Then
                str = $"Manual lifecheck by SMS (black key not useable for phone calls !)"
            End If
            WriteNormalLine(ls, x, y, gfx, str)
            str = $"Manual lifecheck pre-warning (s): {LocalPDFWriterContainer.KX3.LifeCheckPreAlarm}"
            WriteNormalLine(ls, x, y, gfx, str)
        End If


    End Sub
    ''' <summary>
    ''' Prints the beacon location mode and its dependent settings, the beacon filter, the remote
    ''' switch, the GPS mode, and the APN and SUPL endpoints. Which lines appear depends on
    ''' BeaconReceiver, UseBeaconEcoMode and BeaconFilterGSO, checked in that order.
    ''' </summary>
    Private Sub Location(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""
        str = $"Location"
        WriteHeaderLine(ls, x, y, gfx, str)

        str = "Location mode: "
        If LocalPDFWriterContainer.KX3.BeaconReceiver = 0 Then
            str &= "off"
        ElseIf LocalPDFWriterContainer.KX3.BeaconReceiver = 1 Then
            str &= "detect beacons"
        ElseIf LocalPDFWriterContainer.KX3.BeaconReceiver = 2 Then
            str &= "watchmen mode"
        ElseIf LocalPDFWriterContainer.KX3.BeaconReceiver = 3 Then
            str &= "watchmen mode in case of active alarm"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        ' Watchman interval, distance and beacon block time are printed only for mode 2, not for
        ' mode 3. The distance value is in units of 100 m, so 5 means 500 m.
        If LocalPDFWriterContainer.KX3.BeaconReceiver = 2 Then
            str = $"Watchmen interval at GPS (min): {LocalPDFWriterContainer.KX4.WatchmenInterval}"
            WriteNormalLine(ls, x, y, gfx, str)
            str = $"Watchmen distance at GPS (x 100m): {LocalPDFWriterContainer.KX4.WatchmenGEODisctance}"
            WriteNormalLine(ls, x, y, gfx, str)
            str = $"Block the same beacon within x seconds: {LocalPDFWriterContainer.KX4.BeaconFilterBlockTime}"
            WriteNormalLine(ls, x, y, gfx, str)
        End If
        ' Eco mode "1" adds the eco network ID.
        If LocalPDFWriterContainer.KX8.UseBeaconEcoMode = "1" Then
            str = $"Receive only beacons with eco mode"
            WriteNormalLine(ls, x, y, gfx, str)
            str = $"Eco mode network ID : {LocalPDFWriterContainer.KX8.EcoModeNetworkID}"
            WriteNormalLine(ls, x, y, gfx, str)
        End If

        str = "Beacon filter mode: "
        ' The conventional filter is described only when eco mode is exactly "0". Any other eco
        ' value, including "1", prints the "disabled" wording instead.
        If LocalPDFWriterContainer.KX8.UseBeaconEcoMode = "0" Then
            If LocalPDFWriterContainer.KX4.BeaconFilterGSO = 0 Then
                str &= "accept all beacons"
            ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGSO = 1 Then
                str &= "only specified facility ID"
            ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGSO = 2 Then
                str &= "---"
            ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGSO = 3 Then
                str &= "accept no beacons"
            End If
        Else
            str &= "conventional beacon filter disabled when using eco mode"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        ' Facility ID and the battery warning line are also limited to eco mode "0". The facility
        ' ID appears only for filter mode 1; any battery value other than 1 reads as "no".
        If LocalPDFWriterContainer.KX8.UseBeaconEcoMode = "0" Then
            If LocalPDFWriterContainer.KX4.BeaconFilterGSO = 1 Then
                str = $"Facility ID: {LocalPDFWriterContainer.KX4.BeaconFacilityID}"
                WriteNormalLine(ls, x, y, gfx, str)
            End If
            If LocalPDFWriterContainer.KX4.BeaconBatEmptySMS = 1 Then
                str = $"Transmit beacon battery warning SMS: yes"
            Else
                str = $"Transmit beacon battery warning SMS: no"
            End If
            WriteNormalLine(ls, x, y, gfx, str)
        End If


        str = "Use GSF/D.A.N. remote switch: "
        ' Codes 0 to 2 map to no, "if no network" and always.
        If LocalPDFWriterContainer.KX3.RemoteSwitch = 0 Then
            str &= "no"
        ElseIf LocalPDFWriterContainer.KX3.RemoteSwitch = 1 Then
            str &= "if no network"
        ElseIf LocalPDFWriterContainer.KX3.RemoteSwitch = 2 Then
            str &= "always"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        str = "GPS receiver mode: "
        ' Codes 0 to 3 map to GPS, A-GPS, "---" and off.
        If LocalPDFWriterContainer.KX4.BeaconFilterGPS_GEO = 0 Then
            str &= "GPS"
        ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGPS_GEO = 1 Then
            str &= "A-GPS"
        ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGPS_GEO = 2 Then
            str &= "---"
        ElseIf LocalPDFWriterContainer.KX4.BeaconFilterGPS_GEO = 3 Then
            str &= "off"
        End If
        WriteNormalLine(ls, x, y, gfx, str)
        ' Replace swaps every "%" for "none", so an unset APN stored as "%" prints "GPRS APN:
        ' none".
        str = $"GPRS APN: {Replace(LocalPDFWriterContainer.KX5.ManualAPN, "%", "none")}" : WriteNormalLine(ls, x, y, gfx, str)
        ' Host and port are replaced separately and joined with a colon, so when both are "%" the
        ' line reads "SUPL server: none:none".
        str = $"SUPL server: {Replace(LocalPDFWriterContainer.KX6.SUPLServer, "%", "none")}:{Replace(LocalPDFWriterContainer.KX6.SUPLPort, "%", "none")}" : WriteNormalLine(ls, x, y, gfx, str)

    End Sub
    ''' <summary>
    ''' Prints the ten plain text beacon entries MK0 to MK9. The whole section, header included, is
    ''' skipped when every ID is empty.
    ''' </summary>
    Private Sub PlainTextBeacons(ByRef ls As Double, ByRef x As Integer, ByRef y As Integer, ByRef gfx As XGraphics, LocalPDFWriterContainer As PDFWriterContainer)
        Dim str As String = ""

        ' The section is skipped only when all ten IDs are empty. A single filled ID is enough to
        ' print all ten lines.
        If (LocalPDFWriterContainer.MK0.BeaconID = "" And LocalPDFWriterContainer.MK1.BeaconID = "" And LocalPDFWriterContainer.MK2.BeaconID = "" And LocalPDFWriterContainer.MK3.BeaconID = "" And LocalPDFWriterContainer.MK4.BeaconID = "" And LocalPDFWriterContainer.MK5.BeaconID = "" And LocalPDFWriterContainer.MK6.BeaconID = "" And LocalPDFWriterContainer.MK7.BeaconID = "" And LocalPDFWriterContainer.MK8.BeaconID = "" And LocalPDFWriterContainer.MK9.BeaconID = "") Then
            Exit Sub
        End If

        str = "Plain text beacons"
        WriteHeaderLine(ls, x, y, gfx, str)
        ' Each entry is printed without a check of its own, so empty slots among filled ones
        ' appear as lines with empty ID and text.
        str = $"ID : {LocalPDFWriterContainer.MK0.BeaconID} , Text : {LocalPDFWriterContainer.MK0.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK1.BeaconID} , Text : {LocalPDFWriterContainer.MK1.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK2.BeaconID} , Text : {LocalPDFWriterContainer.MK2.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK3.BeaconID} , Text : {LocalPDFWriterContainer.MK3.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK4.BeaconID} , Text : {LocalPDFWriterContainer.MK4.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)

        str = $"ID : {LocalPDFWriterContainer.MK5.BeaconID} , Text : {LocalPDFWriterContainer.MK5.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK6.BeaconID} , Text : {LocalPDFWriterContainer.MK6.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK7.BeaconID} , Text : {LocalPDFWriterContainer.MK7.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK8.BeaconID} , Text : {LocalPDFWriterContainer.MK8.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)
        str = $"ID : {LocalPDFWriterContainer.MK9.BeaconID} , Text : {LocalPDFWriterContainer.MK9.PlainTextName}"
        WriteNormalLine(ls, x, y, gfx, str)

    End Sub
End Class

''' <summary>
''' Hands PDFsharp the regular face of Liberation Sans for every family; bold and italic are simulated.
''' </summary>
Public Class LiberationSansFontResolver
    Implements PdfSharp.Fonts.IFontResolver

    ''' <summary>
    ''' Ignores the requested family and always names the regular Liberation Sans face. The bold and
    ''' italic flags are passed through so PDFsharp can simulate those styles from the regular
    ''' outline.
    ''' </summary>
    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
        Return New PdfSharp.Fonts.FontResolverInfo("LiberationSans-Regular", isBold, isItalic)
    End Function

    ''' <summary>
    ''' faceName is the name that ResolveTypeface returned, so the file read is
    ''' LiberationSans-Regular.ttf in the fixed Liberation directory. If that file is missing,
    ''' ReadAllBytes throws while the font is being loaded.
    ''' </summary>
    Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
        Return System.IO.File.ReadAllBytes("/usr/share/fonts/truetype/liberation/" & faceName & ".ttf")
    End Function
End Class
