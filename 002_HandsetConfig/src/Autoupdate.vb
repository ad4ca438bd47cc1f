Imports System.IO
Imports System.Net.Http
Public Class Autoupdate
    Public Event VersionCheckFinished(Version As String)
    Public Event DownloadSuccessful(Filename As String)
    Public Event ErrorOnAutoUpdate(strError As String)
    ''' <summary>
    ''' A single HttpClient is shared by every instance, so repeated checks and downloads reuse it.
    ''' </summary>
    Private Shared ReadOnly SharedClient As HttpClient = New HttpClient()

    ''' <summary>
    ''' Returns True as soon as the download starts; the outcome arrives later through
    ''' DownloadSuccessful or an error message box.
    ''' </summary>
    Public Function DoUpdate(strUri As String, Filename As String) As Boolean
        DownloadFile(strUri, Filename)
        Return True
    End Function

    ''' <summary>
    ''' Returns True at once; the result arrives later through VersionCheckFinished or
    ''' ErrorOnAutoUpdate.
    ''' </summary>
    Public Function DoCheckForUpdate(strUri As String) As Boolean
        CheckForUpdate(strUri)
        Return True
    End Function

    Private Async Sub CheckForUpdate(strUri As String)
        Dim result As String
        Dim address As Uri = New Uri(strUri)
        result = "0"

        Try
            result = Await SharedClient.GetStringAsync(strUri)
        Catch ex As Exception
            RaiseEvent ErrorOnAutoUpdate(ex.Message)
            Return
        End Try
        ' Strips line feeds, so a body of "1.2.3\n" is reported as "1.2.3"; carriage returns
        ' remain.
        Dim Version As String = result.Replace(vbLf, "")
        RaiseEvent VersionCheckFinished(Version)

    End Sub

    Private Async Sub DownloadFile(strUri As String, Filename As String)
        Dim address As Uri = New Uri(strUri)
        Dim asyncData As Stream

        Try
            asyncData = Await SharedClient.GetStreamAsync(address)
        Catch ex As Exception
            ' Download failures show a message box instead of raising ErrorOnAutoUpdate.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        Dim fStream As FileStream

        Try
            ' FileMode.Create overwrites any existing file of that name.
            fStream = New FileStream(Filename, FileMode.Create)
        Catch ex As Exception
            asyncData.Close()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        asyncData.CopyTo(fStream)
        fStream.Close()
        asyncData.Close()
        ' Raised only after both streams are closed, so handlers see the complete file.
        RaiseEvent DownloadSuccessful(Filename)

    End Sub

End Class
