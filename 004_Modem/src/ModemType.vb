''' <summary>
''' Identifies modem models; ISMS100 and TELIT reuse the GL6110 and GL8200 values.
''' </summary>
Public Enum ModemType
    GL6110
    GL8200
    Wavecom
    HuaweiE303
    TelitHE910
    ISMS100 = GL6110
    TELIT = GL8200
End Enum
