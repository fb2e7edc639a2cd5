Imports System.Web.SessionState
Imports System.Web.UI

''' <summary>
''' navigation/processnode.aspx: the passwords page's hidden frame loads it with a node's value and
''' whether the user opened or closed it, and it records that in the user's Session.
''' </summary>
Public Class navigation_processnode
    Inherits Page
    Implements IRequiresSessionState

    Private Sub RecordNode(sender As Object, e As EventArgs) Handles Me.Load
        Dim node As String = Request.QueryString("NodeValue")
        If String.IsNullOrEmpty(node) Then Return
        If Request.QueryString("Expanded") = "true" Then
            navigation_passwords.OpenNodes(Session).Add(node)
        Else
            navigation_passwords.OpenNodes(Session).Remove(node)
        End If
    End Sub
End Class
