Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

''' <summary>
''' Code-behind of navigation/passwords.aspx: the tree of the user's folders and Password Lists under
''' "Passwords Home", built again on every request from the data file and the user's Session.
''' </summary>
Public Class navigation_passwords
    Inherits Page
    Implements IRequiresSessionState

    Protected litHead As Literal
    Protected Head1 As HtmlControls.HtmlHead
    Protected RadCodeBlock1 As RadCodeBlock
    Protected form1 As HtmlControls.HtmlForm
    Protected RadScriptManager1 As RadScriptManager
    Protected RadAjaxManager1 As RadAjaxManager
    Protected outerPageContainer As HtmlControls.HtmlGenericControl
    Protected MainPanel As RadAjaxPanel
    Protected RadAjaxPanel1 As RadAjaxPanel
    Protected RadComboBox1 As RadTextBox
    Protected SearchButton As ImageButton
    Protected WithEvents EraseButton As ImageButton
    Protected Image1 As Image
    Protected Image2 As Image
    Protected WithEvents TogglePLButton As ImageButton
    Protected WithEvents TogglePLButton2 As LinkButton
    Protected TogglePasswordListsIcon As HtmlControls.HtmlImage
    Protected WithEvents ToggleFavoritesButton As LinkButton
    Protected ToggleFavoritesIcon As HtmlControls.HtmlImage
    Protected RadTreeView1 As RadTreeView
    Protected MainContextMenu As RadTreeViewContextMenu
    Protected RadToolTipManager1 As RadToolTip
    Protected AjaxLoadingPanel1 As RadAjaxLoadingPanel
    ''' <summary>
    ''' These text boxes carry a drag's details from the page's client script; the server code here
    ''' reads only SourceNodeValue, DestNodeValue and ParentNodeValueBeforeDrag, all in
    ''' ProcessNodeDropButton_Click.
    ''' </summary>
    Protected ParentNodeValueBeforeDrag As TextBox
    Protected SourceNodeValue As TextBox
    Protected SourceNodeText As TextBox
    Protected SourceNodePrivate As TextBox
    Protected SourceNodeFolder As TextBox
    Protected SourceNodePropagatePermissions As TextBox
    Protected DestNodeValue As TextBox
    Protected DestNodeText As TextBox
    Protected DestNodeFolder As TextBox
    Protected DestNodePropagatePermissions As TextBox
    Protected DestNodePrivate As TextBox
    ''' <summary>
    ''' A postback with a non-empty value here makes that ID the chosen node in
    ''' Session("PasswordListID"), which Page_Load sets before the tree is built.
    ''' </summary>
    Protected ClickedNode As TextBox
    Protected WithEvents ProcessNodeDropButton As LinkButton
    Protected CtrlPressed As TextBox
    ''' <summary>
    ''' "True" turns the favourites filter on and any other text turns it off. Its Text is posted
    ''' back with the form, so the filter lasts across postbacks until ToggleFavoritesButton or
    ''' EraseButton changes it.
    ''' </summary>
    Protected ShowFavoritePasswordLists As TextBox

    ''' <summary>Mono's Control has no ValidateRequestMode, which the page class sets; web.config keeps validation off instead.</summary>
    Public Shadows Property ValidateRequestMode As ValidateRequestMode

    ''' <summary>
    ''' BuildTree makes a new instance on each call, and the click handlers use whichever one the
    ''' last build made. It reads the data file afresh, so a Move saved earlier in the same request
    ''' is seen.
    ''' </summary>
    Private data As PasswordLists
    ''' <summary>
    ''' Nothing means no filter is on. Otherwise it holds the IDs allowed in the tree: the matching
    ''' rows and every row above them.
    ''' </summary>
    Private shown As HashSet(Of String)
    ''' <summary>
    ''' The IDs of nodes whose children are built open. These are the Session's open nodes plus the
    ''' chosen node's path, and the set is rebuilt by each BuildTree.
    ''' </summary>
    Private opened As HashSet(Of String)

    ''' <summary>The values of the nodes the user has opened, kept in the Session.</summary>
    Public Shared Function OpenNodes(session As HttpSessionState) As HashSet(Of String)
        ' Created the first time a Session asks for it. Callers add to and clear the returned set
        ' without storing it back.
        If session("OpenNodes") Is Nothing Then session("OpenNodes") = New HashSet(Of String)()
        Return session("OpenNodes")
    End Function

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Page_Load runs before the postback's control events, so the tree is already built for
        ' the new selection when a handler such as NodeExpand or a button click runs. The handlers
        ' that change the filter or data rebuild it again.
        If IsPostBack AndAlso ClickedNode.Text <> "" Then Session("PasswordListID") = ClickedNode.Text
        BuildTree()
    End Sub

    ''' <summary>
    ''' Passwords Home and its first level, with the branches that are open: all of them while
    ''' everything is expanded, else those the user opened and those above the chosen node. A search
    ''' or the favourites filter keeps only the matching rows and the folders above them, all open.
    ''' </summary>
    Private Sub BuildTree()
        data = New PasswordLists()
        Dim search As String = RadComboBox1.Text
        ' The filter is on when there is search text or the favourites flag is "True". The erase
        ' button shows only then, and clicking it turns both off.
        EraseButton.Visible = search <> "" OrElse ShowFavoritePasswordLists.Text = "True"
        shown = Nothing
        If EraseButton.Visible Then
            shown = New HashSet(Of String)()
            For Each row In data.Rows
                ' Search text wins over favourites. With text, a row is kept when its name
                ' contains the text, ignoring case; without text, a row is kept when it is a
                ' favourite that is not a folder. PathTo adds each kept row's ancestors, so for
                ' Windows Servers (3) under Servers (2) under Infrastructure (1) the set gains 3,
                ' 2 and 1.
                If If(search <> "", row.@Name.IndexOf(search, StringComparison.OrdinalIgnoreCase) >= 0, row.@Favorite = "True" AndAlso row.@Folder <> "True") Then
                    shown.UnionWith(data.PathTo(row.@ID))
                End If
            Next
        End If
        ' A copy, so the chosen node's ancestors are opened for this build only and are not added
        ' to the Session's open nodes.
        opened = New HashSet(Of String)(OpenNodes(Session))
        ' When Passwords Home ("0") is chosen, Find matches no row, so PathTo adds nothing.
        opened.UnionWith(data.PathTo(Session("PasswordListID")))
        RadTreeView1.Nodes.Clear()
        ' Home is always built open with its first level, and is selected only when the chosen ID
        ' is "0".
        Dim home As New RadTreeNode("Passwords Home", "0") With {.Expanded = True, .Selected = Session("PasswordListID") = "0"}
        RadTreeView1.Nodes.Add(home)
        AddChildren(home)
    End Sub

    ''' <summary>Adds the node's children, folders first and then lists, each by name.</summary>
    Private Sub AddChildren(parent As RadTreeNode)
        For Each row In data.ChildrenOf(parent.Value)
            ' While a filter is on, rows outside the set are left out along with their whole
            ' branch.
            If shown IsNot Nothing AndAlso Not shown.Contains(row.@ID) Then Continue For
            Dim node As New RadTreeNode(row.@Name, row.@ID) With {.Selected = Session("PasswordListID") = row.@ID}
            For Each name As String In {"Folder", "Private", "PropagatePermissions"}
                ' Each row is expected to carry all three attributes. They are copied onto the
                ' node so the page's client script can read them from the rendered tree.
                node.Attributes(name) = row.Attribute(name).Value
            Next
            parent.Nodes.Add(node)
            ' A row with no children gets no expand mode and is not expanded, so it renders
            ' without a toggle.
            If Not data.ChildrenOf(node.Value).Any() Then Continue For
            ' While a filter is on, every kept branch is built open. Otherwise a branch is built
            ' open when expand-all is on or its ID is in opened.
            If shown IsNot Nothing OrElse CBool(Session("ExpandAllPasswordLists")) OrElse opened.Contains(node.Value) Then
                node.Expanded = True
                AddChildren(node)
            Else
                ' A closed branch is left empty. Its children are added only when the user expands
                ' it, through RadTreeView1_NodeExpand.
                node.ExpandMode = TreeNodeExpandMode.ServerSideCallBack
            End If
        Next
    End Sub

    ''' <summary>
    ''' The tree has already been rebuilt by Page_Load, so e.Node is the fresh closed node with no
    ''' children. The node is recorded as open first, so later builds keep it open.
    ''' </summary>
    Protected Sub RadTreeView1_NodeExpand(sender As Object, e As RadTreeNodeEventArgs)
        OpenNodes(Session).Add(e.Node.Value)
        AddChildren(e.Node)
        e.Node.Expanded = True
    End Sub

    Private Sub ToggleFavoritesButton_Click(sender As Object, e As EventArgs) Handles ToggleFavoritesButton.Click
        ' The search box is cleared because search text would otherwise override the favourites
        ' filter.
        ShowFavoritePasswordLists.Text = If(ShowFavoritePasswordLists.Text = "True", "", "True")
        RadComboBox1.Text = ""
        BuildTree()
    End Sub

    Private Sub EraseButton_Click(sender As Object, e As EventArgs) Handles EraseButton.Click
        RadComboBox1.Text = ""
        ShowFavoritePasswordLists.Text = ""
        BuildTree()
    End Sub

    Private Sub TogglePLButton_Click(sender As Object, e As EventArgs) Handles TogglePLButton.Click, TogglePLButton2.Click
        ' CBool of a missing Session value is False, so the first click turns expand-all on.
        Session("ExpandAllPasswordLists") = Not CBool(Session("ExpandAllPasswordLists"))
        ' Turning expand-all off also forgets every opened node. The tree falls back to the first
        ' level and the chosen node's path.
        If Not Session("ExpandAllPasswordLists") Then OpenNodes(Session).Clear()
        BuildTree()
    End Sub

    Private Sub ProcessNodeDropButton_Click(sender As Object, e As EventArgs) Handles ProcessNodeDropButton.Click
        ' Move returns False, and nothing changes, for an unknown source, an unknown destination,
        ' or a destination at or under the source. The data object used here comes from the
        ' BuildTree in Page_Load.
        If Not data.Move(SourceNodeValue.Text, DestNodeValue.Text) Then Return
        ' The old parent and the destination are both kept open, so the rebuilt tree shows where
        ' the node left and where it went.
        OpenNodes(Session).UnionWith({ParentNodeValueBeforeDrag.Text, DestNodeValue.Text})
        BuildTree()
    End Sub
End Class
