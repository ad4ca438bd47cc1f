''' <summary>
''' Pairs a modem text line with its MessageType and a completion flag that starts False;
''' SetCompleted only ever turns it True, and the class never resets it.
''' </summary>
Public Enum MessageType
    Answer
    Command
    InitCommand             'InitCommand do not complete the command buffer with "<CR>"
    RevokeModem
    ''' <summary>
    ''' Shares Answer's value, so Received and Answer compare equal and cannot be told apart.
    ''' </summary>
    Received = Answer       'every line the modem sends
End Enum

Public Class Message

    Dim m_Type As MessageType
    Dim m_Message As String
    Dim m_Complete As Boolean

    Public Sub New(msgType As MessageType, message As String)
        m_Type = msgType
        m_Message = message
        m_Complete = False
    End Sub

    Public ReadOnly Property Type() As MessageType
        Get
            Type = m_Type
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Message = m_Message
        End Get
    End Property

    Public ReadOnly Property Complete() As Boolean
        Get
            Complete = m_Complete
        End Get
    End Property

    Public Sub SetCompleted()
        m_Complete = True
    End Sub

End Class
