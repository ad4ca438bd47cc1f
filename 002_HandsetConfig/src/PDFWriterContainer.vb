''' <summary>
''' Bundles all config settings (sheets) to print the important settings in order in a PDF
''' </summary>
Public Structure PDFWriterContainer
    Dim filename As String
    Dim KX1 As KX1
    Dim KX2 As KX2
    Dim KX3 As KX3
    Dim KX4 As KX4
    Dim KX5 As KX5
    Dim KX6 As KX6
    Dim KX7 As KX7
    Dim KX8 As KX8
    Dim KX9 As KX9
    Dim GIT As GIT
    ''' <summary>
    ''' The serial number, firmware and the settings below are held as plain strings, with no
    ''' parsing or checks here.
    ''' </summary>
    Dim Serialnumber As String
    Dim Firmware As String
    Dim Timezone As String
    Dim ChargerBehavior As String
    Dim PlainSMSLanguage As String
    Dim KXP1 As KXP1
    Dim KXP7 As KXP7
    Dim KXP13 As KXP13
    Dim KXC1 As KXC1
    Dim KXC2 As KXC2
    Dim KXF As KXF
    Dim KXG As KXG
    Dim KXS As KXS
    Dim KXA1 As KXA1
    Dim KXVC As KXVC
    ''' <summary>
    ''' The ten MK slots share one type and are told apart only by field name.
    ''' </summary>
    Dim MK0 As MK
    Dim MK1 As MK
    Dim MK2 As MK
    Dim MK3 As MK
    Dim MK4 As MK
    Dim MK5 As MK
    Dim MK6 As MK
    Dim MK7 As MK
    Dim MK8 As MK
    Dim MK9 As MK
End Structure
