Imports System.Web
Imports System.Xml.Linq

''' <summary>
''' The folders and Password Lists, a row each, in App_Data/PasswordLists.xml, the app's only store.
''' A row's ParentID is the ID of its folder or list, or 0 for Passwords Home.
''' </summary>
Public Class PasswordLists
    Private ReadOnly path As String = HttpContext.Current.Server.MapPath("~/App_Data/PasswordLists.xml")
    Private ReadOnly document As XDocument = XDocument.Load(path)

    Public Function Rows() As IEnumerable(Of XElement)
        Return document.Root.Elements()
    End Function

    Private Function Find(id As String) As XElement
        Return Rows().FirstOrDefault(Function(r) r.@ID = id)
    End Function

    ''' <summary>Folders first, then Password Lists, each by name.</summary>
    Public Function ChildrenOf(parentID As String) As IEnumerable(Of XElement)
        Return From row In Rows() Where row.@ParentID = parentID Order By row.@Folder <> "True", row.@Name
    End Function

    ''' <summary>The row's ID and the IDs of the rows above it, up to Passwords Home.</summary>
    Public Function PathTo(id As String) As List(Of String)
        Dim ids As New List(Of String)()
        Dim row = Find(id)
        Do While row IsNot Nothing
            ids.Add(row.@ID)
            row = Find(row.@ParentID)
        Loop
        Return ids
    End Function

    ''' <summary>
    ''' Moves the source under the destination. A destination that is not a row or Passwords Home,
    ''' or that is the source or one of its descendants, is refused.
    ''' </summary>
    Public Function Move(sourceID As String, destinationID As String) As Boolean
        Dim source = Find(sourceID)
        Dim destinationPath = PathTo(destinationID)
        If source Is Nothing OrElse destinationPath.Contains(sourceID) OrElse (destinationPath.Count = 0 AndAlso destinationID <> "0") Then Return False
        source.@ParentID = destinationID
        document.Save(path)
        Return True
    End Function
End Class
