' Builds and renders a server page that shows a searchable tree of password lists and folders,
' with a context menu, drag-and-drop, hidden state fields and AJAX partial updates. On each
' request FrameworkInitialize calls __BuildControlTree, which calls the nested builder methods;
' the order of their calls fixes both how controls nest and the order they render in. Each builder
' stores its control in a named field so page code can reach it. Telerik AJAX settings map trigger
' controls to the controls they re-render. A head code block renders inline script from a shared
' string resource, mixed with session values and control client ids. Shared fields hold that
' resource, the file dependency list and optional tracing hooks, and are set up once per
' application domain.
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
    ''' <summary>
    ''' Page type served for the passwords navigation page. It adds only control building and
    ''' rendering on top of navigation_passwords. The control fields it assigns, such as litHead and
    ''' RadTreeView1, and the RadTreeView1_NodeExpand handler it wires up are not declared in this
    ''' class.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class navigation_passwords_aspx
        Inherits Global.navigation_passwords

        ''' <summary>
        ''' Guards the one-time setup in the constructor. Being Shared, it becomes True once per
        ''' application domain, and every later instance reuses __stringResource and
        ''' __fileDependencies without reading them again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's block of static text, read by ReadStringResource. FrameworkInitialize
        ''' hands it to the page through SetStringResourcePointer, and __RenderRadCodeBlock1 copies
        ''' slices of it out by offset and length while rendering the head script.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the markup and code-behind virtual paths. AddWrappedFileDependencies
        ''' attaches it to each instance in FrameworkInitialize, so both files count as dependencies
        ''' of this page.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' The three MethodInfo fields are resolved once, when the type is initialized, by calling
        ''' __PageInspector_LoadHelper once per field. Each one is Nothing when the helper type
        ''' cannot be loaded. The wrapper subs below then skip the call, so rendering does not
        ''' depend on the helper being present.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, unlike the shared setup below. It identifies this instance as
            ' the page at that application-relative path.
            Me.AppRelativeVirtualPath = "~/navigation/passwords.aspx"
            ' Only the first instance in the application domain enters this block. It reads the
            ' resource, builds the dependency list, then sets the flag, so later constructions go
            ' straight to the script timeout.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Both the markup and its code-behind are listed, so a change to either file is a
                ' change to a dependency of this page.
                __fileDependencies = GetWrappedFileDependencies(New String() {"~/navigation/passwords.aspx", "~/navigation/passwords.aspx.vb"})
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is set again on every construction.
            ' 30000000 seconds divided by 86400 seconds per day is about 347 days, so in practice
            ' the request timeout never ends a request for this page.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off the automatic wiring of handlers by method name, such as
        ''' Page_Load. Handlers must be attached explicitly, as the tree builder does with
        ''' AddHandler for NodeExpand.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Leading literal with the doctype and the opening html tag. __BuildControlTree adds it
        ''' first, so it renders before the head.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' Like every builder that reports to the tracing hook, this passes the new control,
            ' Nothing, two integers and a flag. When the helper is absent the call does nothing,
            ' and the values are passed through untouched.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 266, 68, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Finds a public static helper method by name on the tracing type. Type.GetType is called
        ''' with throwOnError and ignoreCase both False, so a missing assembly or type yields
        ''' Nothing instead of an exception, and this method then returns Nothing. For a name the
        ''' type lacks, GetMethod returns Nothing too.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.VisualStudio.Web.PageInspector.Runtime.WebForms.TraceHelpers, Microsoft.VisualStudio.Web.PageInspector.Tracing, Version=14.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Calls the helper as a static method (Invoke with a Nothing target) and passes the
        ''' builder's array through unchanged. The null check makes this a no-op when the helper
        ''' could not be loaded.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Called before each piece of the head script is written, with the writer, the page's path
        ''' string, two integers and a flag. In __RenderRadCodeBlock1 each call is followed by one
        ''' write and then an EndRenderTracing on the same writer.
        ''' </summary>
        Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Receives only the writer and closes the tracing that the preceding BeginRenderTracing
        ''' call opened for it. Like the other wrappers, it does nothing when the helper is absent.
        ''' </summary>
        Private Sub __PageInspector_EndRenderTracing(parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlControls.HtmlLink
            Dim link As New HtmlControls.HtmlLink()
            ' HtmlLink resolves the ~ prefix against the application root when it renders. The
            ' script paths in the next literal are written verbatim instead.
            link.Href = "~/App_Themes/stylesheet-8000.css"
            ' rel and type are set through IAttributeAccessor, so they are written as plain
            ' attributes on the link tag.
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 368, 81, False})
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            ' Plain text, so the root-relative script paths are emitted exactly as written. jQuery
            ' is loaded here, ahead of the head code block, whose script calls $ and $get.
            Dim ctrl As New LiteralControl(vbCrLf & "<script src=""/App_JScript/jquery-3.1.1.min.js"" type=""text/javascript""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8136.min.js""></script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 449, 167, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlControls.HtmlTitle
            ' The title control is created with no text. Any title the page shows has to be set
            ' outside this builder.
            Dim title As New HtmlControls.HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 616, 15, False})
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As WebControls.Literal
            Dim literal As New WebControls.Literal()
            ' The field is assigned before the ID is set, so page code can reach the literal. Its
            ' Text is rendered as-is, after the title and before the inline style block.
            litHead = literal
            literal.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 633, 43, False})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            ' Overrides for the Telerik skin. #RadComboBox1_Arrow targets an element id built from
            ' the RadComboBox1 control. The .RadInput_Metro rules match the Metro skin set on that
            ' same control. Renaming the control or changing its skin makes these rules stop
            ' matching. .RadTreeView gets overflow auto, which pairs with the hidden overflow on
            ' MainPanel.
            Dim ctrl As New LiteralControl(vbCrLf & "<style type=""text/css""> " & vbCrLf & vbCrLf &
                "         .rcbArrowCellRight " & vbCrLf &
                "        { " & vbCrLf &
                "            border-color: transparent !important;" & vbCrLf &
                "        } " & vbCrLf & vbCrLf &
                "        #RadComboBox1_Arrow" & vbCrLf &
                "        { " & vbCrLf &
                "            display: none !important;" & vbCrLf &
                "        }" & vbCrLf & vbCrLf &
                "        .RadTreeView {  " & vbCrLf &
                "            overflow: auto !important;  " & vbCrLf &
                "        } " & vbCrLf & vbCrLf &
                "        .RadInput_Metro .riTextBox, html body .RadInputMgr_Metro {" & vbCrLf &
                "            border-color: #b6b8be !important;" & vbCrLf &
                "             border-radius: 3px;" & vbCrLf &
                "        }" & vbCrLf & vbCrLf &
                "        div.RadTreeView {" & vbCrLf &
                "          line-height: 15px;" & vbCrLf &
                "        }" & vbCrLf & vbCrLf &
                "        div.RadTreeView .rtSp {" & vbCrLf &
                "          height: 15px;" & vbCrLf &
                "        }" & vbCrLf & vbCrLf &
                "        .rmItem .rmDisabled" & vbCrLf &
                "        {" & vbCrLf &
                "            color: #808080 !important;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style> " & vbCrLf & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 676, 723, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
            Dim codeBlock As New RadCodeBlock()
            RadCodeBlock1 = codeBlock
            codeBlock.ID = "RadCodeBlock1"
            ' SetRenderMethodDelegate makes the block render through __RenderRadCodeBlock1 instead
            ' of rendering child controls. No children are added to it here, so all of its output
            ' comes from that delegate.
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock1))
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 1399, 25061, False})
            Return codeBlock
        End Function

        ''' <summary>
        ''' Writes the head's inline script as twelve resource slices, with runtime values in
        ''' between. The slices follow on from one another without gaps: 0 plus 1301 gives 1301,
        ''' 1301 plus 622 gives 1923, and so on until 23027 plus 754 ends at 23781. Changing the
        ''' resource or any slice length therefore shifts every later offset. Between the slices
        ''' come session values, client ids and one encoded query string value. Short fixed pieces
        ''' are written directly with Write.
        ''' </summary>
        Private Sub __RenderRadCodeBlock1(__w As HtmlTextWriter, parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 1455, 1301, True})
            Me.WriteUTF8ResourceString(__w, 0, 1301, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 2756, 30, False})
            ' The session value is written with Write(Object) into the single-quoted string that
            ' the previous slice opens. The next piece starts with the quote that closes it and
            ' then calls ScrollNode with that id.
            __w.Write(Session("PasswordListID"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 2786, 76, True})
            ' Closes the PasswordListID string, ends a function and opens the $find argument. The
            ' tree's client id is written next, so the script looks up the control under the id it
            ' actually renders with.
            __w.Write("';" & vbCrLf & "        ScrollNode(PasswordListID);" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    var treeView = $find(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 2862, 26, False})
            ' ClientID is read at render time, after the control tree is complete, so it gives the
            ' id that is actually emitted. The same property is written at four points in this
            ' method.
            __w.Write(RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 2888, 622, True})
            Me.WriteUTF8ResourceString(__w, 1301, 622, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 3510, 44, False})
            ' ToggleVisibility comes from the query string and goes through
            ' JavaScriptStringEncode. That escapes quotes, backslashes and control characters, so
            ' the value cannot end the script string it is written into.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request.QueryString("ToggleVisibility")))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 3554, 489, True})
            Me.WriteUTF8ResourceString(__w, 1923, 489, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4043, 28, False})
            ' This id completes a tree lookup. The literal that follows finds the node whose value
            ' equals PasswordListID and calls scrollIntoView only when such a node exists.
            __w.Write(RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4071, 221, True})
            ' Starts resizeRadTree. It takes MainPanel's jQuery height minus 70 (a 600 pixel panel
            ' gives 530) and passes the tree's client id, written next, to $get. MainPanel is
            ' found by its literal id, so the panel must render with exactly that id.
            __w.Write(""");" & vbCrLf & "    var node = tree.findNodeByValue(PasswordListID);" & vbCrLf & "   if(node)" & vbCrLf & "   {" & vbCrLf & "       node.scrollIntoView();" & vbCrLf & "   }" & vbCrLf & "}" & vbCrLf & vbCrLf & "function resizeRadTree() {" & vbCrLf & "    var pageHeight = parseInt($('#MainPanel').height() - 70);" & vbCrLf & "    $get(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4292, 27, False})
            __w.Write(RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4319, 267, True})
            Me.WriteUTF8ResourceString(__w, 2412, 267, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4586, 26, False})
            __w.Write(RadTreeView1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4612, 267, True})
            Me.WriteUTF8ResourceString(__w, 2679, 267, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4879, 31, False})
            ' The AJAX manager's client id is written so the script that follows can address the
            ' manager object in the browser.
            __w.Write(RadAjaxManager1.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 4910, 2446, True})
            Me.WriteUTF8ResourceString(__w, 2946, 2446, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7356, 33, False})
            ' UserAccountSiteID is written into a single-quoted script string. The next piece
            ' closes that string and opens the one for AllowViewPasswordListPermissions.
            __w.Write(Session("UserAccountSiteID"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7389, 48, True})
            __w.Write("';" & vbCrLf & "    var AllowViewPasswordListPermissions = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7437, 48, False})
            ' The permission flag is written as its string form. The slice that follows holds the
            ' quote that ends it.
            __w.Write(Session("AllowViewPasswordListPermissions"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7485, 375, True})
            Me.WriteUTF8ResourceString(__w, 5392, 375, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7860, 35, False})
            ' First of two places where NestedPasswordLists is written. Both read the same session
            ' entry during one render, so they always agree within a page.
            __w.Write(Session("NestedPasswordLists"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 7895, 1995, True})
            Me.WriteUTF8ResourceString(__w, 5767, 1995, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 9890, 37, False})
            ' Each create flag follows the same pattern: the session value goes between a quote
            ' opened by the preceding piece and the closing quote and semicolon that begin the
            ' next. For example, the next two writes produce CreateSharedPasswordLists = 'value';.
            __w.Write(Session("CreatePasswordFolders"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 9927, 45, True})
            __w.Write("';" & vbCrLf & "        var CreateSharedPasswordLists = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 9972, 41, False})
            __w.Write(Session("CreateSharedPasswordLists"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 10013, 46, True})
            __w.Write("';" & vbCrLf & "        var CreatePrivatePasswordLists = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 10059, 42, False})
            __w.Write(Session("CreatePrivatePasswordLists"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 10101, 974, True})
            Me.WriteUTF8ResourceString(__w, 7762, 974, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11075, 54, False})
            ' The PasswordsHome flags are separate session entries from the three create flags
            ' above, so the script receives both sets as separate variables.
            __w.Write(Session("CreateSharedPasswordListsPasswordsHome"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11129, 59, True})
            __w.Write("';" & vbCrLf & "        var CreatePrivatePasswordListsPasswordsHome = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11188, 55, False})
            __w.Write(Session("CreatePrivatePasswordListsPasswordsHome"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11243, 46, True})
            __w.Write("';" & vbCrLf & "        var CreateFoldersPasswordsHome = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11289, 42, False})
            __w.Write(Session("CreateFoldersPasswordsHome"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 11331, 4474, True})
            Me.WriteUTF8ResourceString(__w, 8736, 4474, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 15805, 35, False})
            ' Second write of NestedPasswordLists, placed inside the largest slice pair. The slice
            ' after it is 9817 characters long.
            __w.Write(Session("NestedPasswordLists"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 15840, 9817, True})
            Me.WriteUTF8ResourceString(__w, 13210, 9817, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 25657, 26, False})
            ' ClickedNode is the only hidden field whose client id is written into this script. It
            ' lets the script reach that text box without assuming how the id is rendered.
            __w.Write(ClickedNode.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})

            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/navigation/passwords.aspx", 25683, 754, True})
            ' Last slice, ending at offset 23781 of the resource. Nothing is written after it, so
            ' any script added here must go into the resource or after this call.
            Me.WriteUTF8ResourceString(__w, 23027, 754, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlControls.HtmlHead
            ' The head is created with tag name head. Its children are added below in render
            ' order: stylesheet link, script tags, title, litHead, style block, code block.
            Dim head As New HtmlControls.HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControllitHead())
            parser.AddParsedSubObject(__BuildControl__control6())
            ' The code block is added last, so its inline script follows the jQuery and library
            ' script tags and can use them when it runs.
            parser.AddParsedSubObject(__BuildControlRadCodeBlock1())
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 334, 26135, False})
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            ' The body tag is plain text, not a server control, so the form is the outermost
            ' server container for the visible content.
            Dim ctrl As New LiteralControl(vbCrLf & "<body class=""PageBackground"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26469, 33, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26534, 2, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As RadScriptManager
            Dim scriptManager As New RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            ' AsyncPostBackTimeout is in seconds, so 3600 lets a partial postback run for up to
            ' one hour.
            scriptManager.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {scriptManager, Nothing, 26536, 119, False})
            Return scriptManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 26655, 2, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Each AjaxUpdatedControl names, by server ID, a control to re-render when its setting's
        ''' trigger makes an AJAX request. The strings must match the IDs set in the builders, or
        ''' the entry no longer refers to that control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            ' The hidden text boxes in this list are re-rendered together with the tree, so values
            ' the server sets on them during a tree request reach the page.
            updated.ControlID = "ParentNodeValueBeforeDrag"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "SourceNodeValue"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "SourceNodeText"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "SourceNodeFolder"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "SourceNodePropagatePermissions"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "SourceNodePrivate"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "DestNodeValue"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "DestNodeText"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "DestNodeFolder"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "DestNodePropagatePermissions"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "DestNodePrivate"
            Return updated
        End Function

        ''' <summary>
        ''' Fills the tree's setting with twelve targets: the tree itself plus eleven hidden text
        ''' boxes, in the order they are added here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control13())
            __ctrl.Add(__BuildControl__control14())
            __ctrl.Add(__BuildControl__control15())
            __ctrl.Add(__BuildControl__control16())
            __ctrl.Add(__BuildControl__control17())
            __ctrl.Add(__BuildControl__control18())
            __ctrl.Add(__BuildControl__control19())
            __ctrl.Add(__BuildControl__control20())
            __ctrl.Add(__BuildControl__control21())
            __ctrl.Add(__BuildControl__control22())
            __ctrl.Add(__BuildControl__control23())
            __ctrl.Add(__BuildControl__control24())
        End Sub

        ''' <summary>
        ''' With the tree as trigger, any AJAX request from RadTreeView1 re-renders the tree and the
        ''' eleven Source, Dest and ParentNodeValueBeforeDrag fields. ClickedNode, CtrlPressed and
        ''' ShowFavoritePasswordLists are not among them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "RadTreeView1"
            __BuildControl__control12(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "ToggleFavoritesButton"
            ' Inline render mode wraps the updated control in a span instead of a div, so the
            ' button keeps its place in the surrounding layout when it is refreshed.
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "EraseButton"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "ShowFavoritePasswordLists"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control27())
            __ctrl.Add(__BuildControl__control28())
            __ctrl.Add(__BuildControl__control29())
            __ctrl.Add(__BuildControl__control30())
        End Sub

        ''' <summary>
        ''' ToggleFavoritesButton as trigger re-renders itself, the tree, EraseButton and the
        ''' ShowFavoritePasswordLists field, all inline. A second setting for the same trigger
        ''' appears later in the collection.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "ToggleFavoritesButton"
            __BuildControl__control26(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadComboBox1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "EraseButton"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control33())
            __ctrl.Add(__BuildControl__control34())
            __ctrl.Add(__BuildControl__control35())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As AjaxSetting
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "RadComboBox1"
            __BuildControl__control32(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadComboBox1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "EraseButton"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "ShowFavoritePasswordLists"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control38())
            __ctrl.Add(__BuildControl__control39())
            __ctrl.Add(__BuildControl__control40())
            __ctrl.Add(__BuildControl__control41())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As AjaxSetting
            ' EraseButton as trigger re-renders the search box, itself, the tree and
            ' ShowFavoritePasswordLists. Another EraseButton setting appears later with the tree
            ' and the loading panel.
            Dim setting As New AjaxSetting()
            setting.AjaxControlID = "EraseButton"
            __BuildControl__control37(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control44())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As AjaxSetting
            Dim setting As New AjaxSetting()
            ' The hidden drop button re-renders only the tree. It is listed without an inline
            ' mode, unlike the settings above.
            setting.AjaxControlID = "ProcessNodeDropButton"
            __BuildControl__control43(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            ' LoadingPanelID shows AjaxLoadingPanel1 over the tree while the request runs. The
            ' string must match the loading panel's ID set near the end of the form.
            updated.LoadingPanelID = "AjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control47())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As AjaxSetting
            Dim setting As New AjaxSetting()
            ' TogglePLButton starts with Visible set to False, and an invisible control renders no
            ' markup. This setting only matters once server code makes the button visible.
            setting.AjaxControlID = "TogglePLButton"
            __BuildControl__control46(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.LoadingPanelID = "AjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control49(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control50())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As AjaxSetting
            Dim setting As New AjaxSetting()
            ' TogglePLButton2 is the visible expand and collapse link. Its requests re-render the
            ' tree behind the loading panel.
            setting.AjaxControlID = "TogglePLButton2"
            __BuildControl__control49(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.LoadingPanelID = "AjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control53())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As AjaxSetting
            Dim setting As New AjaxSetting()
            ' Second setting for EraseButton, adding the loading panel to the tree refresh.
            setting.AjaxControlID = "EraseButton"
            __BuildControl__control52(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadTreeView1"
            updated.LoadingPanelID = "AjaxLoadingPanel1"
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = "RadComboBox1"
            updated.UpdatePanelRenderMode = UpdatePanelRenderMode.Inline
            Return updated
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(__ctrl As AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control56())
            __ctrl.Add(__BuildControl__control57())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As AjaxSetting
            Dim setting As New AjaxSetting()
            ' Second setting for ToggleFavoritesButton. It adds the loading panel to the tree and
            ' an inline refresh of RadComboBox1.
            setting.AjaxControlID = "ToggleFavoritesButton"
            __BuildControl__control55(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Adds the nine settings in order. EraseButton and ToggleFavoritesButton each appear as
        ''' the trigger twice, so changing what either one refreshes means checking both of its
        ''' entries.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(__ctrl As AjaxSettingsCollection)
            __ctrl.Add(__BuildControl__control11())
            __ctrl.Add(__BuildControl__control25())
            __ctrl.Add(__BuildControl__control31())
            __ctrl.Add(__BuildControl__control36())
            __ctrl.Add(__BuildControl__control42())
            __ctrl.Add(__BuildControl__control45())
            __ctrl.Add(__BuildControl__control48())
            __ctrl.Add(__BuildControl__control51())
            __ctrl.Add(__BuildControl__control54())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
            Dim ajaxManager As New RadAjaxManager()
            RadAjaxManager1 = ajaxManager
            ' ApplyStyleSheetSkin runs before any property is set, so the values assigned below
            ' override those from the stylesheet theme's skin. Every skinned builder in this class
            ' keeps that order.
            ajaxManager.ApplyStyleSheetSkin(Me)
            ajaxManager.ID = "RadAjaxManager1"
            ' The manager's timeout goes in through IAttributeAccessor as the string 3600, not as
            ' a typed value like RadScriptManager1's, so it sits among the control's attributes.
            DirectCast(ajaxManager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            __BuildControl__control10(ajaxManager.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ajaxManager, Nothing, 26657, 4336, False})
            Return ajaxManager
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & " ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 30993, 3, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31067, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As LiteralControl
            ' Opens innerPageContainer as plain text inside MainPanel. The matching closing div is
            ' the last literal added to MainPanel.
            Dim ctrl As New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""padding: 0px 0px 0px 3px !important;"">" & vbCrLf & vbCrLf & "    <!-- following Ajax Panel is required because of the Toggle Button for visibility of all the users Password Lists/Folders they have access to -->" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31214, 270, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As LiteralControl
            ' Opens the toolbar table inside RadAjaxPanel1. __BuildControl__control69 closes it,
            ' and the pieces in between have to keep the td and tr tags balanced.
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "        <table style=""border: 0px; padding: 0px; width: 100%"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""vertical-align: top; width: 100%;"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 31599, 170, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadComboBox1() As RadTextBox
            Dim textBox As New RadTextBox()
            ' Despite the builder's name and the field's name, this is a RadTextBox. The
            ' RadComboBox1 field holds it, and the AJAX settings and the style block refer to it
            ' by that ID.
            RadComboBox1 = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "RadComboBox1"
            textBox.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
            ' Filter is set through IAttributeAccessor, so Contains is stored as attribute text
            ' rather than through a typed property. The style attribute further down goes the same
            ' way.
            DirectCast(textBox, IAttributeAccessor).SetAttribute("Filter", "Contains")
            textBox.Skin = "Metro"
            ' AutoPostBack posts the page when the text changes. Because RadComboBox1 is an AJAX
            ' trigger, that postback becomes a partial update of the box, EraseButton and the
            ' tree.
            textBox.AutoPostBack = True
            textBox.Height = New WebControls.Unit(24.0, WebControls.UnitType.Pixel)
            textBox.TabIndex = 0
            ' EmptyMessage is shown while the box is empty and is not the box's value.
            textBox.EmptyMessage = "Search Password Lists or Folders ..."
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "margin-top: 10px; margin-left: 10px; margin-bottom: 10px;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 31769, 281, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32050, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSearchButton() As WebControls.ImageButton
            Dim button As New WebControls.ImageButton()
            SearchButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "SearchButton"
            button.BorderStyle = WebControls.BorderStyle.None
            button.BorderWidth = New WebControls.Unit(0.0, WebControls.UnitType.Pixel)
            button.ImageUrl = "~/images/black-search-16.png"
            ' Absolute positioning with right offsets lays these icons over the right end of the
            ' search area: SearchButton at 64px, EraseButton at 84px and TogglePLButton at 38px
            ' from the right edge of the positioned ancestor.
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 17px; right: 64px;")
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 32072, 179, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As LiteralControl
            Dim ctrl As New LiteralControl(" " & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32251, 23, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlEraseButton() As WebControls.ImageButton
            Dim button As New WebControls.ImageButton()
            EraseButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "EraseButton"
            button.BorderStyle = WebControls.BorderStyle.None
            button.BorderWidth = New WebControls.Unit(0.0, WebControls.UnitType.Pixel)
            button.ImageUrl = "~/images/black-clean-16.png"
            ' Hidden to start with, so no markup is rendered until server code sets Visible to
            ' True during a request whose AJAX settings re-render it.
            button.Visible = False
            button.ToolTip = "Click to clear the search textbox"
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 17px; right: 84px;")
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 32274, 237, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As LiteralControl
            ' Closes the search cell and opens a 2px cell, which Image2's 2 by 1 pixel spacer
            ' holds open.
            Dim ctrl As New LiteralControl(" " & vbCrLf & "                </td>" & vbCrLf & "                <td style=""vertical-align: top; width: 2px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32511, 87, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As WebControls.Image
            Dim img As New WebControls.Image()
            Image2 = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "Image2"
            img.ImageUrl = "~/images/spacer.gif"
            img.Width = New WebControls.Unit(2.0, WebControls.UnitType.Pixel)
            img.Height = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {img, Nothing, 32598, 92, False})
            Return img
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As LiteralControl
            ' Opens the 30px cell that holds the three toggle controls.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf & "                <td style=""vertical-align: top; width: 30px; display: block;"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 32690, 107, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTogglePasswordListsIcon() As HtmlControls.HtmlImage
            Dim icon As New HtmlControls.HtmlImage()
            TogglePasswordListsIcon = icon
            icon.ID = "TogglePasswordListsIcon"
            ' The src is root-relative and is not resolved. TogglePLButton2's hover handlers swap
            ' this same src between the black and white icon files.
            icon.Src = "/images/black-expandcollapse-16.png"
            icon.Alt = ""
            DirectCast(icon, IAttributeAccessor).SetAttribute("style", "width: 16px; height: 16px; border-style: none; margin-bottom: -2px;")
            Me.__PageInspector_SetTraceData(New Object() {icon, Nothing, 33208, 176, False})
            Return icon
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTogglePLButton2() As WebControls.LinkButton
            Dim button As New WebControls.LinkButton()
            TogglePLButton2 = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "TogglePLButton2"
            button.CssClass = "stLink"
            ' CausesValidation False means clicking the link does not run page validators before
            ' the postback.
            button.CausesValidation = False
            button.ToolTip = "Expand or collapse all Password Lists and Folders"
            ' The hover scripts select the icon with #TogglePasswordListsIcon, so the swap works
            ' only while the icon renders with exactly that id.
            DirectCast(button, IAttributeAccessor).SetAttribute("onmouseover", "$('#TogglePasswordListsIcon').attr('src', '/images/white-expandcollapse-16.png');")
            DirectCast(button, IAttributeAccessor).SetAttribute("onmouseout", "$('#TogglePasswordListsIcon').attr('src', '/images/black-expandcollapse-16.png');")
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 14px;")
            Dim parser As IParserAccessor = button
            ' The icon is the link's only child and no Text is set, so the image is the link's
            ' whole clickable content.
            parser.AddParsedSubObject(__BuildControlTogglePasswordListsIcon())
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 32797, 626, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33423, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTogglePLButton() As WebControls.ImageButton
            Dim button As New WebControls.ImageButton()
            TogglePLButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "TogglePLButton"
            button.BorderStyle = WebControls.BorderStyle.None
            button.BorderWidth = New WebControls.Unit(0.0, WebControls.UnitType.Pixel)
            button.ImageUrl = "~/images/black-expandcollapse-16.png"
            ' Starts invisible, like EraseButton, and renders nothing until server code shows it.
            button.Visible = False
            button.ToolTip = "Show or hide all Password Lists/Folders"
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 17px; right: 38px;")
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 33445, 255, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 33700, 24, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlToggleFavoritesIcon() As HtmlControls.HtmlImage
            Dim icon As New HtmlControls.HtmlImage()
            ToggleFavoritesIcon = icon
            icon.ID = "ToggleFavoritesIcon"
            ' Src is root-relative. ToggleFavoritesButton's hover handlers swap it between the
            ' black and white favorite icons by the id ToggleFavoritesIcon.
            icon.Src = "/images/black-favorite-16.png"
            icon.Alt = ""
            DirectCast(icon, IAttributeAccessor).SetAttribute("style", "width: 16px; height: 16px; border-style: none; margin-bottom: -1px;")
            Me.__PageInspector_SetTraceData(New Object() {icon, Nothing, 34143, 166, False})
            Return icon
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlToggleFavoritesButton() As WebControls.LinkButton
            Dim button As New WebControls.LinkButton()
            ToggleFavoritesButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ToggleFavoritesButton"
            button.CssClass = "stLink"
            button.CausesValidation = False
            button.ToolTip = "Click to toggle visbility of Favorite Password Lists"
            DirectCast(button, IAttributeAccessor).SetAttribute("onmouseover", "$('#ToggleFavoritesIcon').attr('src', '/images/white-favorite-16.png');")
            DirectCast(button, IAttributeAccessor).SetAttribute("onmouseout", "$('#ToggleFavoritesIcon').attr('src', '/images/black-favorite-16.png');")
            ' Both link buttons sit at top 14px with absolute positioning. margin-left 26px moves
            ' this one past the 16px icon of TogglePLButton2 so they do not overlap.
            DirectCast(button, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 14px; margin-left: 26px;")
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(__BuildControlToggleFavoritesIcon())
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 33724, 624, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As LiteralControl
            ' Closes the toggle cell and opens a 5px cell, which Image1's 5 by 1 spacer keeps at
            ' that width.
            Dim ctrl As New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "                <td style=""vertical-align: top; width: 5px;"">")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34348, 106, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage1() As WebControls.Image
            Dim img As New WebControls.Image()
            Image1 = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "Image1"
            img.ImageUrl = "~/images/spacer.gif"
            img.Width = New WebControls.Unit(5.0, WebControls.UnitType.Pixel)
            img.Height = New WebControls.Unit(1.0, WebControls.UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {img, Nothing, 34454, 92, False})
            Return img
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As LiteralControl
            ' Closes the cell, row and table opened in __BuildControl__control61.
            Dim ctrl As New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34546, 50, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxPanel1() As RadAjaxPanel
            Dim panel As New RadAjaxPanel()
            RadAjaxPanel1 = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "RadAjaxPanel1"
            panel.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
            DirectCast(panel, IAttributeAccessor).SetAttribute("style", "padding: 0px 20px 0px 0px !important;")
            ' Children are added in document order, so the text pieces and controls form one row:
            ' a full-width search cell, a 2px spacer, the 30px toggle cell and a 5px spacer.
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(__BuildControl__control61())
            parser.AddParsedSubObject(__BuildControlRadComboBox1())
            parser.AddParsedSubObject(__BuildControl__control62())
            parser.AddParsedSubObject(__BuildControlSearchButton())
            parser.AddParsedSubObject(__BuildControl__control63())
            parser.AddParsedSubObject(__BuildControlEraseButton())
            parser.AddParsedSubObject(__BuildControl__control64())
            parser.AddParsedSubObject(__BuildControlImage2())
            parser.AddParsedSubObject(__BuildControl__control65())
            parser.AddParsedSubObject(__BuildControlTogglePLButton2())
            parser.AddParsedSubObject(__BuildControl__control66())
            parser.AddParsedSubObject(__BuildControlTogglePLButton())
            parser.AddParsedSubObject(__BuildControl__control67())
            parser.AddParsedSubObject(__BuildControlToggleFavoritesButton())
            parser.AddParsedSubObject(__BuildControl__control68())
            parser.AddParsedSubObject(__BuildControlImage1())
            parser.AddParsedSubObject(__BuildControl__control69())
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 31484, 3135, False})
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 34619, 8, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As RadTreeNodeBinding
            ' The one tree binding is added with no properties set.
            Return New RadTreeNodeBinding()
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(__ctrl As RadTreeNodeBindingCollection)
            __ctrl.Add(__BuildControl__control72())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            ' Value identifies the menu action to code that handles item clicks. Text is only what
            ' the user reads, so renaming Value affects that code and renaming Text does not.
            item.Text = "Add Folder"
            item.Value = "AddFolder"
            item.ImageUrl = "/images/black-password-folders-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 35466, 108, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Add Private Password List"
            item.Value = "AddPrivatePasswordList"
            item.ImageUrl = "/images/black-add-password-list-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 35596, 137, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Add Shared Password List"
            item.Value = "AddSharedPasswordList"
            item.ImageUrl = "/images/black-add-password-list-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 35755, 135, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "Edit Properties"
            item.Value = "EditProperties"
            item.ImageUrl = "/images/black-system-settings-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 35913, 117, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As RadMenuItem
            Dim item As New RadMenuItem()
            item.ApplyStyleSheetSkin(Me)
            item.Text = "View Permissions"
            item.Value = "ViewPermissions"
            item.ImageUrl = "/images/black-user-accounts-16.png"
            Me.__PageInspector_SetTraceData(New Object() {item, Nothing, 36052, 117, False})
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(__ctrl As RadMenuItemCollection)
            ' Adds the five items in the order the menu lists them.
            __ctrl.Add(__BuildControl__control75())
            __ctrl.Add(__BuildControl__control76())
            __ctrl.Add(__BuildControl__control77())
            __ctrl.Add(__BuildControl__control78())
            __ctrl.Add(__BuildControl__control79())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(__ctrl As AnimationSettings)
            ' With the collapse animation off, the menu closes at once.
            __ctrl.Type = AnimationType.None
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainContextMenu() As RadTreeViewContextMenu
            Dim menu As New RadTreeViewContextMenu()
            MainContextMenu = menu
            menu.ApplyStyleSheetSkin(Me)
            menu.ID = "MainContextMenu"
            ' The Metro skin matches the skin on the tree and the search box.
            menu.Skin = "Metro"
            __BuildControl__control74(menu.Items)
            __BuildControl__control80(menu.CollapseAnimation)
            Me.__PageInspector_SetTraceData(New Object() {menu, Nothing, 35338, 1000, False})
            Return menu
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(__ctrl As RadTreeViewContextMenuCollection)
            __ctrl.Add(__BuildControlMainContextMenu())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTreeView1() As RadTreeView
            Dim treeView As New RadTreeView()
            RadTreeView1 = treeView
            treeView.ApplyStyleSheetSkin(Me)
            treeView.ID = "RadTreeView1"
            treeView.Skin = "Metro"
            treeView.CausesValidation = False
            treeView.EnableDragAndDrop = True
            ' The tree keeps no view state, and nodes loaded on demand are not persisted, so nodes
            ' added through NodeExpand are not carried to later postbacks by the control itself.
            treeView.EnableViewState = False
            treeView.EnableDragAndDropBetweenNodes = True
            treeView.PersistLoadOnDemandNodes = False
            ' Each OnClient property names a script function that is looked up in the browser.
            ' Renaming a function in the head script without updating its name here disconnects
            ' that event.
            treeView.OnClientContextMenuShowing = "ContextMenuShowing"
            treeView.OnClientContextMenuItemClicking = "onClientContextMenuItemClicking"
            treeView.OnClientNodeExpanding = "onNodeExpand"
            treeView.OnClientNodeCollapsing = "onNodeCollapse"
            treeView.OnClientNodeClicked = "onNodeClicked"
            treeView.OnClientNodeDropping = "onNodeDropping"
            ' Segoe UI is quoted because the name contains a space. The other names are fallbacks
            ' tried in order.
            treeView.Font.Names = New String() {"'Segoe UI'", "Tahoma", "arial", "sans-serif"}
            treeView.Font.Size = New WebControls.FontUnit(New WebControls.Unit(13.0, WebControls.UnitType.Pixel))
            __BuildControl__control71(treeView.DataBindings)
            __BuildControl__control73(treeView.ContextMenus)
            ' The server NodeExpand event is attached explicitly because SupportAutoEvents returns
            ' False.
            AddHandler treeView.NodeExpand, AddressOf RadTreeView1_NodeExpand
            Me.__PageInspector_SetTraceData(New Object() {treeView, Nothing, 34627, 1764, False})
            Return treeView
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36391, 10, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadToolTipManager1() As RadToolTip
            Dim toolTip As New RadToolTip()
            ' The RadToolTipManager1 field holds a RadToolTip, anchored below the center of its
            ' target element. Sticky keeps it open while the pointer moves onto it.
            RadToolTipManager1 = toolTip
            toolTip.ApplyStyleSheetSkin(Me)
            toolTip.ID = "RadToolTipManager1"
            toolTip.CssClass = "NotesRadToolTip"
            toolTip.RelativeTo = ToolTipRelativeDisplay.Element
            toolTip.Position = ToolTipPosition.BottomCenter
            toolTip.Skin = "Silk"
            toolTip.Sticky = True
            Me.__PageInspector_SetTraceData(New Object() {toolTip, Nothing, 36401, 178, False})
            Return toolTip
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36579, 14, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As RadAjaxPanel
            Dim panel As New RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            panel.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
            panel.Height = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
            panel.CssClass = "mainPanel"
            ' MainPanel clips its content. The style block gives .RadTreeView overflow auto, so
            ' scrolling happens inside the tree, and resizeRadTree sizes against this panel's
            ' height.
            DirectCast(panel, IAttributeAccessor).SetAttribute("style", "overflow: hidden !important;")
            Dim parser As IParserAccessor = panel
            ' Order inside MainPanel: opening div, toolbar panel, tree, tooltip, closing div.
            parser.AddParsedSubObject(__BuildControl__control60())
            parser.AddParsedSubObject(__BuildControlRadAjaxPanel1())
            parser.AddParsedSubObject(__BuildControl__control70())
            parser.AddParsedSubObject(__BuildControlRadTreeView1())
            parser.AddParsedSubObject(__BuildControl__control81())
            parser.AddParsedSubObject(__BuildControlRadToolTipManager1())
            parser.AddParsedSubObject(__BuildControl__control82())
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 31077, 5539, False})
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control83() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36616, 2, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlouterPageContainer() As HtmlControls.HtmlGenericControl
            ' outerPageContainer renders as a plain div with a server ID and holds MainPanel
            ' between two whitespace literals.
            Dim container As New HtmlControls.HtmlGenericControl("div")
            outerPageContainer = container
            container.ID = "outerPageContainer"
            DirectCast(container, IAttributeAccessor).SetAttribute("class", "outerPageContainer")
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(__BuildControl__control59())
            parser.AddParsedSubObject(__BuildControlMainPanel())
            parser.AddParsedSubObject(__BuildControl__control83())
            Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 30996, 5628, False})
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "    <!-- Beginning Hidden Fields - These hidden fields are used to help visually speed up processing of drag-n-dropping a tree node-->" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36624, 144, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlParentNodeValueBeforeDrag() As WebControls.TextBox
            ' Each hidden field is a server TextBox hidden only with display:none, so it still
            ' posts its value with the form and can be read and set on the server. Fourteen such
            ' fields follow, in this order.
            Dim textBox As New WebControls.TextBox()
            ParentNodeValueBeforeDrag = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "ParentNodeValueBeforeDrag"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 36768, 96, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control85() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36864, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSourceNodeValue() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            ' SourceNodeValue is one of the fields the tree's AJAX setting re-renders.
            SourceNodeValue = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "SourceNodeValue"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 36870, 86, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 36956, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSourceNodeText() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            SourceNodeText = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "SourceNodeText"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 36962, 85, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37047, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSourceNodePrivate() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            SourceNodePrivate = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "SourceNodePrivate"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37053, 88, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37141, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSourceNodeFolder() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            SourceNodeFolder = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "SourceNodeFolder"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37147, 87, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37234, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSourceNodePropagatePermissions() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            SourceNodePropagatePermissions = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "SourceNodePropagatePermissions"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37240, 101, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37341, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDestNodeValue() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            ' The Dest fields are also among the targets of the tree's AJAX setting.
            DestNodeValue = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "DestNodeValue"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37347, 84, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37431, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDestNodeText() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            DestNodeText = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "DestNodeText"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37437, 83, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37520, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDestNodeFolder() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            DestNodeFolder = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "DestNodeFolder"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37526, 85, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37611, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDestNodePropagatePermissions() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            DestNodePropagatePermissions = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "DestNodePropagatePermissions"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37617, 99, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37716, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDestNodePrivate() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            DestNodePrivate = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "DestNodePrivate"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37722, 86, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37808, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlClickedNode() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            ' The head script gets this field's client id, so renaming its ID changes what the
            ' script reaches.
            ClickedNode = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "ClickedNode"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37814, 82, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 37896, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlProcessNodeDropButton() As WebControls.LinkButton
            Dim button As New WebControls.LinkButton()
            ' No text and no child control, so the link renders with no visible content. As an
            ' AJAX trigger, its postback re-renders the tree.
            ProcessNodeDropButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ProcessNodeDropButton"
            button.CausesValidation = False
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 37902, 100, False})
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38002, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCtrlPressed() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            ' CtrlPressed is not a target of any AJAX setting, so only a full-page render writes
            ' its value back to the browser.
            CtrlPressed = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "CtrlPressed"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 38008, 82, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38090, 6, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlShowFavoritePasswordLists() As WebControls.TextBox
            Dim textBox As New WebControls.TextBox()
            ' Re-rendered by the ToggleFavoritesButton setting and the first EraseButton setting.
            ShowFavoritePasswordLists = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "ShowFavoritePasswordLists"
            DirectCast(textBox, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 38096, 96, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "     <!-- Beginning Hidden Fields -->" & vbCrLf & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38192, 47, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAjaxLoadingPanel1() As RadAjaxLoadingPanel
            Dim loadingPanel As New RadAjaxLoadingPanel()
            AjaxLoadingPanel1 = loadingPanel
            loadingPanel.ApplyStyleSheetSkin(Me)
            loadingPanel.ID = "AjaxLoadingPanel1"
            loadingPanel.Skin = "Metro"
            ' BackgroundTransparency 100 makes the panel's background fully transparent, so only
            ' its indicator shows over the tree.
            loadingPanel.BackgroundTransparency = 100
            loadingPanel.BackgroundPosition = AjaxLoadingPanelBackgroundPosition.Center
            DirectCast(loadingPanel, IAttributeAccessor).SetAttribute("style", "margin-top: -30px; margin-left: auto;")
            Me.__PageInspector_SetTraceData(New Object() {loadingPanel, Nothing, 38239, 211, False})
            Return loadingPanel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As LiteralControl
            ' The iframe loads processnode.aspx at zero height, so it takes up no space on the
            ' page.
            Dim ctrl As New LiteralControl(vbCrLf & "    <iframe id=""processnode_frame"" name=""processnode_frame"" src=""processnode.aspx"" style=""width: 100%; height: 0; border: none; BACKGROUND-COLOR:transparent""></iframe>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38450, 175, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlControls.HtmlForm
            Dim form As New HtmlControls.HtmlForm()
            form1 = form
            form.ID = "form1"
            ' The form holds the managers, the page container, the hidden fields, the loading
            ' panel and the iframe, and renders them in the order they are added here.
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(__BuildControl__control58())
            parser.AddParsedSubObject(__BuildControlouterPageContainer())
            parser.AddParsedSubObject(__BuildControl__control84())
            parser.AddParsedSubObject(__BuildControlParentNodeValueBeforeDrag())
            parser.AddParsedSubObject(__BuildControl__control85())
            parser.AddParsedSubObject(__BuildControlSourceNodeValue())
            parser.AddParsedSubObject(__BuildControl__control86())
            parser.AddParsedSubObject(__BuildControlSourceNodeText())
            parser.AddParsedSubObject(__BuildControl__control87())
            parser.AddParsedSubObject(__BuildControlSourceNodePrivate())
            parser.AddParsedSubObject(__BuildControl__control88())
            parser.AddParsedSubObject(__BuildControlSourceNodeFolder())
            parser.AddParsedSubObject(__BuildControl__control89())
            parser.AddParsedSubObject(__BuildControlSourceNodePropagatePermissions())
            parser.AddParsedSubObject(__BuildControl__control90())
            parser.AddParsedSubObject(__BuildControlDestNodeValue())
            parser.AddParsedSubObject(__BuildControl__control91())
            parser.AddParsedSubObject(__BuildControlDestNodeText())
            parser.AddParsedSubObject(__BuildControl__control92())
            parser.AddParsedSubObject(__BuildControlDestNodeFolder())
            parser.AddParsedSubObject(__BuildControl__control93())
            parser.AddParsedSubObject(__BuildControlDestNodePropagatePermissions())
            parser.AddParsedSubObject(__BuildControl__control94())
            parser.AddParsedSubObject(__BuildControlDestNodePrivate())
            parser.AddParsedSubObject(__BuildControl__control95())
            parser.AddParsedSubObject(__BuildControlClickedNode())
            parser.AddParsedSubObject(__BuildControl__control96())
            parser.AddParsedSubObject(__BuildControlProcessNodeDropButton())
            parser.AddParsedSubObject(__BuildControl__control97())
            parser.AddParsedSubObject(__BuildControlCtrlPressed())
            parser.AddParsedSubObject(__BuildControl__control98())
            parser.AddParsedSubObject(__BuildControlShowFavoritePasswordLists())
            parser.AddParsedSubObject(__BuildControl__control99())
            parser.AddParsedSubObject(__BuildControlAjaxLoadingPanel1())
            parser.AddParsedSubObject(__BuildControl__control100())
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 26502, 12130, False})
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 38632, 22, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As navigation_passwords_aspx)
            ' Keeps the browser's scroll position across full postbacks.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' ViewStateEncryptionMode Always encrypts this page's view state in every response.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' InitializeCulture runs before any child control is built, so culture settings made
            ' there are in effect while the builders run.
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            ' These five parts render in this order: doctype and opening html, head, opening body,
            ' form, then closing body and html.
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlHead1())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlform1())
            parser.AddParsedSubObject(__BuildControl__control101())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the resource pointer, the control tree, the
            ' dependencies and the validation mode, in that order.
            MyBase.FrameworkInitialize()
            ' Points the page at the shared resource before the tree is built.
            ' __RenderRadCodeBlock1 later reads its slices from here, and the offsets start at 0.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns off request validation for the page. Child controls whose mode is left at
            ' Inherit follow this setting.
            ValidateRequestMode = ValidateRequestMode.Disabled
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed hash the framework uses to identify this page type. Changing it breaks the
            ' match for view state that earlier responses issued.
            Return 697693223
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Passes the request straight to the base page's processing, which runs the lifecycle
            ' that calls FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
