' Talks to an ISM web service over HTTP: it posts configuration text for a handset, polls readback
' URLs, and fetches a handset list from an HTML page. The post and readback calls block on their
' results, while the handset list is awaited. Responses become events: progress and state lines
' raise ProgressUpdated or ProgressGITUpdated, and matching data lines raise ConfigReceived or
' GITReceived. The parsed handset list is stored in the public ISMHandsetListContainer field
' before ISMHandsetListReceived is raised.
Imports System.Net.Http
Imports System.Text

Public Class ISMConfig
    Public Event ProgressUpdated(ByVal progress As ISMConfigProgressInformation)
    Public Event ProgressGITUpdated(ByVal progress As ISMConfigProgressInformation)

    Public Event ConfigReceived(ByVal config As String)
    Public Event GITReceived(ByVal config As String)

    Public Event ISMHandsetListReceived(ByVal Handsetlist As ISMHandsetListContainer)
    ''' <summary>
    ''' Reused across calls; each completed ReadHandsetList replaces its list rather than appending
    ''' to it.
    ''' </summary>
    Public ISMHandsetListContainer As New ISMHandsetListContainer

    ''' <summary>
    ''' Posts the handset serial and the configuration text as the form fields "handset" and
    ''' "configSMS"; the embedded quote characters become part of the field names. Returns False
    ''' only when the post throws, including on the five-second timeout; any HTTP status, success or
    ''' not, gives True, and the body is read and dropped.
    ''' </summary>
    Public Function SendToISM(ByVal ISMConfigParameters As ISMConfigParameters) As Boolean

        Dim fileContent = New StringContent(ISMConfigParameters.SerialNumber)
        Dim StringContent = New StringContent(ISMConfigParameters.configSMS)
        Dim formData As New MultipartFormDataContent
        Dim response As New HttpResponseMessage()
        Dim timeout = New TimeSpan(0, 0, 5)
        Debug.Print("Exec'd")
        formData.Add(fileContent, """handset""")
        formData.Add(StringContent, """configSMS""")

        Dim client As New HttpClient With {.Timeout = timeout}
        Try
            ' .Result blocks the calling thread until the post completes or times out; a failure
            ' surfaces here as an exception and is caught below.
            response = client.PostAsync(ISMConfigParameters.Configurl, formData).Result
        Catch ex As Exception
            Debug.Print(ex.ToString)
            Return False
        Finally
            client.Dispose()
        End Try

        Dim bytes = response.Content.ReadAsByteArrayAsync().Result
        response.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Thread entries (ParameterizedThreadStart, started with an ISMConfigParameters): each posts
    ''' the command list through SendToISM; the readback timers then poll the answers.
    ''' </summary>
    Public Sub Configureviaism(ByVal Parameters As Object)
        ' Parameters is converted to ISMConfigParameters at run time, so passing any other object
        ' makes the call throw.
        SendToISM(Parameters)
    End Sub

    Public Sub ISMReadGITback(ByVal Parameters As Object)
        SendToISM(Parameters)
    End Sub

    Public Sub Readconfigback(ByVal Parameters As Object)
        SendToISM(Parameters)
    End Sub

    ''' <summary>
    ''' Polling overload: posts only the handset field, with no timeout set, so the HttpClient
    ''' default applies. It then parses the reply line by line and raises events, returning False
    ''' only when the post throws.
    ''' </summary>
    Public Function Readconfigback(ByVal configreadbackurl As String, ByVal handset As String) As Boolean

        Dim fileContent = New StringContent(handset)
        Dim formData As New MultipartFormDataContent
        Dim response As New HttpResponseMessage()
        Dim ISMResponse() As String
        Dim ConfigLine As String = ""
        ' One progress object serves every event in this call, so a handler that keeps the
        ' reference sees later progress and state changes to it.
        Dim Progress As New ISMConfigProgressInformation
        Dim ConfigLineProgress As String = ""
        Dim ConfigLineState As String = ""

        formData.Add(fileContent, """handset""")
        Dim client As New HttpClient
        Try
            response = client.PostAsync(configreadbackurl, formData).Result
        Catch ex As Exception
            Debug.Print(ex.ToString)
            Return False
        Finally
            client.Dispose()
        End Try

        Dim bytes = response.Content.ReadAsByteArrayAsync().Result
        response.Dispose()

        ' ASCII decoding turns any non-ASCII byte into a question mark; the pieces may still hold
        ' line feeds, which the loop strips before testing prefixes.
        ISMResponse = System.Text.Encoding.ASCII.GetString(bytes).Split(vbCrLf)

        For ISMResponselineCount As Integer = 0 To ISMResponse.Length - 1
            ISMResponse(ISMResponselineCount) = ISMResponse(ISMResponselineCount).Replace(vbLf, "")
            ' Order matters: a line containing "progress=" anywhere is taken as progress even if
            ' it also holds "state=". E.g. "progress=40" sets progress to "40" and raises
            ' ProgressUpdated.
            If ISMResponse(ISMResponselineCount).Contains("progress=") = True Then
                ConfigLineProgress = ISMResponse(ISMResponselineCount).Replace("progress=", "")
                ConfigLineProgress = ConfigLineProgress.Replace(vbLf, "")
                Progress.progress = ConfigLineProgress
                RaiseEvent ProgressUpdated(Progress)
            ElseIf ISMResponse(ISMResponselineCount).Contains("state=") = True Then
                ConfigLineState = ISMResponse(ISMResponselineCount).Replace("state=", "")
                ConfigLineState = ConfigLineState.Replace(vbLf, "")
                Progress.state = ConfigLineState
                RaiseEvent ProgressUpdated(Progress)
            ElseIf _
                ISMResponse(ISMResponselineCount).StartsWith("KX1") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX2") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX3") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX4") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX5") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX6") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX7") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX8") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXP 1,") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXP 7,") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXP 13,") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXF") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXS") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXVC") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("GP1") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("MK") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXA1") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("GIT") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KX9") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXG") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXT") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXC1") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXC2") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXD") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXB") = True Or
                ISMResponse(ISMResponselineCount).StartsWith("KXA2") = True Then

                ' Matching lines are forwarded whole, prefix included, and all other lines are
                ' ignored. For KXP only entries 1, 7 and 13 match, because the comma is part of
                ' the prefix: "KXP 10," is dropped.
                ConfigLine = ISMResponse(ISMResponselineCount).Replace(vbLf, "")
                RaiseEvent ConfigReceived(ConfigLine)
            End If
        Next

        ' True means only that the post succeeded, not that any line matched.
        Return True
    End Function

    ''' <summary>
    ''' Same request and parsing as the readback overload, but progress goes through
    ''' ProgressGITUpdated and only lines starting with "GIT" are forwarded.
    ''' </summary>
    Public Function ReadGITback(ByVal configreadbackurl As String, ByVal handset As String) As Boolean

        Dim fileContent = New StringContent(handset)
        Dim formData As New MultipartFormDataContent
        Dim response As New HttpResponseMessage()
        Dim ISMResponse() As String
        Dim ConfigLine As String = ""
        Dim Progress As New ISMConfigProgressInformation
        Dim ConfigLineProgress As String = ""
        Dim ConfigLineState As String = ""

        formData.Add(fileContent, """handset""")
        Dim client As New HttpClient
        Try
            response = client.PostAsync(configreadbackurl, formData).Result
        Catch ex As Exception
            Debug.Print(ex.ToString)
            Return False
        Finally
            client.Dispose()
        End Try

        Dim bytes = response.Content.ReadAsByteArrayAsync().Result
        response.Dispose()

        ISMResponse = System.Text.Encoding.ASCII.GetString(bytes).Split(vbCrLf)

        For ISMResponselineCount As Integer = 0 To ISMResponse.Length - 1
            ISMResponse(ISMResponselineCount) = ISMResponse(ISMResponselineCount).Replace(vbLf, "")

            If ISMResponse(ISMResponselineCount).Contains("progress=") = True Then
                ConfigLineProgress = ISMResponse(ISMResponselineCount).Replace("progress=", "")
                ConfigLineProgress = ConfigLineProgress.Replace(vbLf, "")
                Progress.progress = ConfigLineProgress
                RaiseEvent ProgressGITUpdated(Progress)
            ElseIf ISMResponse(ISMResponselineCount).Contains("state=") = True Then
                ConfigLineState = ISMResponse(ISMResponselineCount).Replace("state=", "")
                ConfigLineState = ConfigLineState.Replace(vbLf, "")
                Progress.state = ConfigLineState
                RaiseEvent ProgressGITUpdated(Progress)
            ElseIf ISMResponse(ISMResponselineCount).StartsWith("GIT") = True Then
                ' Readconfigback forwards GIT lines as well, but to ConfigReceived; only this
                ' method raises GITReceived.
                ConfigLine = ISMResponse(ISMResponselineCount).Replace(vbLf, "")
                RaiseEvent GITReceived(ConfigLine)
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' As an Async Sub it cannot be awaited, and its result arrives only through
    ''' ISMHandsetListReceived. A fetch error is swallowed and leaves the text empty; Split then
    ''' yields one element, neither loop runs, and the event still fires with an empty list.
    ''' </summary>
    Public Async Sub ReadHandsetList(ByVal handsetupdateurl As String)
        Dim handsets As New HttpClient
        Dim handsetlist As String = ""
        Dim handsetfields(4) As String
        Dim handsetitem As ISMHandsets
        Dim ISMHandsetList As New List(Of ISMHandsets)

        ' Fetch the raw HTML container...
        Try
            handsetlist = Await handsets.GetStringAsync(handsetupdateurl)
        Catch ex As Exception
        Finally
            handsets.Dispose()
        End Try

        ' Element 0 holds the text before the first marker and both loops skip it by starting at
        ' 1. E.g. "<!-- Handset: A1 -60 R2 h1 d1 -->" yields an element that the next loop cuts to
        ' "A1 -60 R2 h1 d1".
        Dim splithandsets() As String = Split(handsetlist, "<!-- Handset: ")

        If splithandsets.Length >= 1 Then

            For x As Integer = 1 To splithandsets.Length - 1

                ' Cuts at the last " -->" in the element; an element without it is emptied and
                ' skipped below.
                If splithandsets(x).LastIndexOf(" -->") < 0 Then
                    splithandsets(x) = ""
                Else
                    splithandsets(x) = splithandsets(x).Remove(splithandsets(x).LastIndexOf(" -->"))
                End If

            Next

            If splithandsets.Length >= 1 Then

                For x As Integer = 1 To splithandsets.Length - 1

                    ' Expects five fields split by single spaces: serial, RSSI, hardware revision,
                    ' firmware hash, firmware date. Fewer are skipped; extras are ignored.
                    handsetfields = Split(splithandsets(x), " ")
                    ' Elements emptied by the first loop split into a single empty field and fail
                    ' this check.
                    If handsetfields.Length < 5 Then Continue For

                    handsetitem = New ISMHandsets

                    handsetitem.SerialID = handsetfields(0)
                    handsetitem.RSSI = handsetfields(1)
                    handsetitem.HardwareRev = handsetfields(2)
                    handsetitem.Firmwarehash = handsetfields(3)
                    handsetitem.Firmwaredate = handsetfields(4)

                    ISMHandsetList.Add(handsetitem)

                Next

                ' The container's list is swapped for a new one, so anyone still holding the old
                ' list keeps its old contents.
                ISMHandsetListContainer.ISMHandsetList = ISMHandsetList

                RaiseEvent ISMHandsetListReceived(ISMHandsetListContainer)

            End If

        End If
    End Sub


End Class
