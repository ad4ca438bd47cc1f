''' <summary>
''' Holds POSIX TZ rule strings, where the offset sign is inverted and M3.5.0/2 means the last
''' Sunday of March at 02:00, so CET-1 is UTC+1.
''' </summary>
Public Structure TimeZones
    Public Const CENTRAL_EUROPE As String = "CET-1CEST,M3.5.0/2,M10.5.0/3"
    Public Const LONDON As String = "GMT0BST,M3.5.0/1,M10.5.0"
    Public Const LISBOA As String = "WET0WEST,M3.5.0/1,M10.5.0"
    Public Const DUBLIN As String = "GMT0IST,M3.5.0/1,M10.5.0"
    Public Const ISTANBUL As String = "TRT-3"
    Public Const BAGHDAD As String = "AST-3"
    Public Const NDEF As String = "NDEF-02"
End Structure
