''' <summary>
''' Shows a web page in an embedded WebBrowser control: the address stored through SetWebAddress is
''' loaded when the form loads, with script error dialogs hidden, and again from the Browser menu
''' item, while the Smaller item shrinks the page text.
''' </summary>
Public Class FormWebBrowser
    Private _WebAddress As String

    Public Function GetWebAddress() As Object
        Return _WebAddress
    End Function

    Public Sub SetWebAddress(AutoPropertyValue As Object)
        _WebAddress = CStr(AutoPropertyValue)
    End Sub

    Private Sub FormWebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.Navigate(_WebAddress)
    End Sub
    Private Sub BrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrowserToolStripMenuItem.Click
        WebBrowser1.Navigate(_WebAddress)
    End Sub

    Private Sub SmallerToolStripMenuItem_Click() Handles SmallerToolStripMenuItem.Click
        SetFontSize(WebBrowser1.Document.Body)
    End Sub

    Private Sub SetFontSize(element As HtmlElement)
        ' Replaces the body's whole inline style, not just its font size, so any other inline body
        ' styling is dropped.
        element.Style = "font-size:12px"
    End Sub
End Class
