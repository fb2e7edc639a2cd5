Imports System.Configuration
Imports System.Web

''' <summary>
''' The application class of Global.asax. Its Session_Start is a stand-in for the larger program's
''' sign-in, which is not rebuilt here.
''' </summary>
Public Class GlobalApplication
    Inherits HttpApplication

    ''' <summary>
    ''' Stand-in for the larger program's sign-in: copies the signed-in account's settings from
    ''' web.config's appSettings into the Session, under the keys the page reads.
    ''' </summary>
    Public Sub Session_Start(sender As Object, e As EventArgs)
        For Each key As String In ConfigurationManager.AppSettings
            Session(key) = ConfigurationManager.AppSettings(key)
        Next
    End Sub
End Class
