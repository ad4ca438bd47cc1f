''' <summary>
''' Holds two-letter lowercase ISO 639-1 codes for eight languages as string constants.
''' </summary>
Public Structure LanguagesShortName

    Public Const german = "de"
    Public Const english = "en"
    Public Const french = "fr"
    Public Const dutch = "nl"
    Public Const italian = "it"
    Public Const spanish = "es"
    Public Const turkish = "tr"
    Public Const polish = "pl"
End Structure
