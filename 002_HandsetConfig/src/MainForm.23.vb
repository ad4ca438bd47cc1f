Imports System
Imports System.IO.Ports
Imports System.Net.Http
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Windows.Forms
Imports Modem
Imports System.Management

Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

#Region "Componenten Deklaration"


#End Region

End Class
