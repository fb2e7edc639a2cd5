' Stand-in for Telerik.Web.UI's RadTreeView and its context menu: only the members the page calls.
' The tree renders its nodes nested in lists; its client object (Telerik.Web.UI.js) raises the page's
' client handlers, and a closed node whose children are not loaded opens through a postback that
' raises NodeExpand for each node on its path that is not loaded yet.

Namespace Telerik.Web.UI

    Public Enum TreeNodeExpandMode
        ClientSide
        ServerSideCallBack
    End Enum

    Public Class RadTreeNode
        Public Property Text As String
        Public Property Value As String
        Public Property Expanded As Boolean
        Public Property Selected As Boolean
        Public Property ExpandMode As TreeNodeExpandMode
        Public ReadOnly Property Attributes As New AttributeCollection(New StateBag())
        Public ReadOnly Property Nodes As New RadTreeNodeCollection()

        Public Sub New(text As String, value As String)
            Me.Text = text
            Me.Value = value
        End Sub

        Friend Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtLI")
            writer.AddAttribute("data-value", Value)
            For Each key As String In Attributes.Keys
                writer.AddAttribute(key, Attributes(key))
            Next
            writer.RenderBeginTag(HtmlTextWriterTag.Li)
            writer.Write("<div class=""rtTop""><span class=""{0}""></span><span class=""rtIn{1}"">{2}</span></div>",
                If(Nodes.Count = 0 AndAlso ExpandMode = TreeNodeExpandMode.ClientSide, "rtSp", If(Expanded, "rtMinus", "rtPlus")),
                If(Selected, " rtSelected", ""), HttpUtility.HtmlEncode(Text))
            If Nodes.Count > 0 Then
                If Not Expanded Then writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
                Nodes.Render(writer)
            End If
            writer.RenderEndTag()
        End Sub
    End Class

    Public Class RadTreeNodeCollection
        Inherits Collection(Of RadTreeNode)

        Public Function FindNodeByValue(value As String) As RadTreeNode
            For Each node As RadTreeNode In Me
                If node.Value = value Then Return node
            Next
            Return Nothing
        End Function

        Friend Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rtUL")
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each node As RadTreeNode In Me
                node.Render(writer)
            Next
            writer.RenderEndTag()
        End Sub
    End Class

    Public Class RadTreeNodeEventArgs
        Inherits EventArgs
        Public ReadOnly Property Node As RadTreeNode

        Public Sub New(node As RadTreeNode)
            Me.Node = node
        End Sub
    End Class

    Public Delegate Sub RadTreeNodeEventHandler(sender As Object, e As RadTreeNodeEventArgs)

    Public Class RadTreeNodeBinding
    End Class

    Public Class RadTreeNodeBindingCollection
        Inherits Collection(Of RadTreeNodeBinding)
    End Class

    Public Class RadMenuItem
        Inherits Control
        Public Property Text As String
        Public Property Value As String
        Public Property ImageUrl As String

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<li class=""rmItem"" data-value=""{0}""><a class=""rmLink"" href=""#""><img class=""rmLeftImage"" src=""{1}"" alt="""" /><span class=""rmText"">{2}</span></a></li>",
                HttpUtility.HtmlAttributeEncode(Value), HttpUtility.HtmlAttributeEncode(ImageUrl), HttpUtility.HtmlEncode(Text))
        End Sub
    End Class

    Public Class RadMenuItemCollection
        Inherits Collection(Of RadMenuItem)
    End Class

    Public Enum AnimationType
        None
    End Enum

    Public Class AnimationSettings
        Public Property Type As AnimationType
    End Class

    Public Class RadTreeViewContextMenu
        Inherits WebControl
        Public Property Skin As String
        Public ReadOnly Property Items As New RadMenuItemCollection()
        Public ReadOnly Property CollapseAnimation As New AnimationSettings()

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadMenu")
            writer.AddStyleAttribute("display", "none")
            writer.AddStyleAttribute("position", "absolute")
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            writer.RenderBeginTag(HtmlTextWriterTag.Ul)
            For Each item As RadMenuItem In Items
                item.RenderControl(writer)
            Next
            writer.RenderEndTag()
        End Sub
    End Class

    Public Class RadTreeViewContextMenuCollection
        Inherits Collection(Of RadTreeViewContextMenu)
        Private ReadOnly owner As Control

        Friend Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As RadTreeViewContextMenu)
            MyBase.InsertItem(index, item)
            owner.Controls.Add(item)
        End Sub
    End Class

    Public Class RadTreeView
        Inherits WebControl
        Implements IPostBackEventHandler

        Public Property Skin As String
        ''' <summary>
        ''' Stored but never read, so no validation runs on the tree's postbacks. Telerik's
        ''' RadTreeView, by contrast, validates when this is true.
        ''' </summary>
        Public Property CausesValidation As Boolean
        Public Property EnableDragAndDrop As Boolean
        Public Property EnableDragAndDropBetweenNodes As Boolean
        ''' <summary>
        ''' Stored but never read, unlike Telerik, where it keeps nodes loaded on demand across
        ''' postbacks. Here the page builds them again on each request instead.
        ''' </summary>
        Public Property PersistLoadOnDemandNodes As Boolean
        Public Property OnClientContextMenuShowing As String
        Public Property OnClientContextMenuItemClicking As String
        Public Property OnClientNodeExpanding As String
        Public Property OnClientNodeCollapsing As String
        Public Property OnClientNodeClicked As String
        Public Property OnClientNodeDropping As String
        Public ReadOnly Property Nodes As New RadTreeNodeCollection()
        ''' <summary>
        ''' RadTreeNodeBinding has no members here, and this tree never data-binds. Telerik's
        ''' bindings, by contrast, map data fields onto node properties.
        ''' </summary>
        Public ReadOnly Property DataBindings As New RadTreeNodeBindingCollection()
        Public ReadOnly Property ContextMenus As RadTreeViewContextMenuCollection
        Public Event NodeExpand As RadTreeNodeEventHandler

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
            ContextMenus = New RadTreeViewContextMenuCollection(Me)
        End Sub

        ''' <summary>The argument is "Expand:" and the node's path of values from the root, joined by "/".</summary>
        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim level As RadTreeNodeCollection = Nodes
            For Each value As String In eventArgument.Substring("Expand:".Length).Split("/"c)
                Dim node As RadTreeNode = level.FindNodeByValue(value)
                If node Is Nothing Then Return
                If node.Nodes.Count = 0 AndAlso node.ExpandMode = TreeNodeExpandMode.ServerSideCallBack Then
                    RaiseEvent NodeExpand(Me, New RadTreeNodeEventArgs(node))
                End If
                node.Expanded = True
                level = node.Nodes
            Next
        End Sub

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientLibrary.Register(Me, "RadTreeView", New Dictionary(Of String, Object) From {
                {"uniqueID", UniqueID}, {"dragDrop", EnableDragAndDrop}, {"between", EnableDragAndDropBetweenNodes},
                {"ContextMenuShowing", OnClientContextMenuShowing}, {"ContextMenuItemClicking", OnClientContextMenuItemClicking},
                {"NodeExpanding", OnClientNodeExpanding}, {"NodeCollapsing", OnClientNodeCollapsing},
                {"NodeClicked", OnClientNodeClicked}, {"NodeDropping", OnClientNodeDropping}})
        End Sub

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "RadTreeView")
            MyBase.AddAttributesToRender(writer)
        End Sub

        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Nodes.Render(writer)
            RenderChildren(writer)
        End Sub
    End Class

End Namespace
