Imports System.Collections.Generic
''' <summary>
''' Structur to combine all phonebook entrys as a list
''' </summary>
''' 
Public Structure PhoneBookContainer
    ''' <summary>
    ''' List is a reference type. It stays Nothing until assigned, and copies of this structure
    ''' share one list.
    ''' </summary>
    Dim PhoneBookList As List(Of PhonebookEntrys)
End Structure

''' <summary>
''' Phonebook entry (one line)
''' </summary>
Public Structure PhonebookEntrys
    Dim Phonenumber As String
    Dim AnswermachineCode As String
    Dim RedPrioSlot As String
    Dim MessagePrio As String
    Dim AlarmRoutingBitmask As String
    Dim TypeSMS As String
    Dim LangSMS As String
    Dim AutoAnswer As String
    Dim IsCenter As String
End Structure
