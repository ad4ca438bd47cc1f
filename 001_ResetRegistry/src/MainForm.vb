' Clicking the button blanks the saved COM port setting, then ends the whole application
' immediately.
Imports Microsoft.Win32

Public Class MainForm

    Const myAppname As String = "IxsavelHandsetConfig"

    Private Sub btnDeleteRegEntry_Click(sender As Object, e As EventArgs) Handles btnDeleteRegEntry.Click
        Try
            'Clear the COM port registry entry.
            SaveSetting(myAppname, "Settings", "ComPort", "")

            End
        Catch ex As Exception
            ' Reached only if the write fails, so the application stays open.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
