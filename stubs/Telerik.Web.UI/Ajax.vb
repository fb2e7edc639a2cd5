' Stand-in for Telerik.Web.UI's Ajax, script and panel controls: only the members the page calls.
' Under it every Ajax request is a plain postback, so the Ajax settings are kept but change nothing.
Imports System.Web.Script.Serialization

Namespace Telerik.Web.UI

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Enum AjaxLoadingPanelBackgroundPosition
        Center
    End Enum

    Public Class RadAjaxLoadingPanel
        Inherits Panel
        ''' <summary>
        ''' Skin is only stored and no skin styling is applied, unlike Telerik, where it selects the
        ''' control's look.
        ''' </summary>
        Public Property Skin As String
        Public Property BackgroundTransparency As Integer
        Public Property BackgroundPosition As AjaxLoadingPanelBackgroundPosition

        ''' <summary>
        ''' Always renders hidden, and nothing here ever shows it. Telerik's loading panel, by
        ''' contrast, appears over the updated controls while an Ajax request runs.
        ''' </summary>
        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddStyleAttribute(HtmlTextWriterStyle.Display, "none")
            MyBase.AddAttributesToRender(writer)
        End Sub
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
        Public Property LoadingPanelID As String
        Public Property UpdatePanelRenderMode As UpdatePanelRenderMode
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    ''' <summary>Its client object's ajaxRequestWithTarget posts back from the target.</summary>
    Public Class RadAjaxManager
        Inherits WebControl
        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            ClientLibrary.Register(Me, "RadAjaxManager", Nothing)
        End Sub
    End Class

    Public Enum ToolTipRelativeDisplay
        Element
    End Enum

    Public Enum ToolTipPosition
        BottomCenter
    End Enum

    Public Class RadToolTip
        Inherits WebControl
        Public Property Skin As String
        Public Property RelativeTo As ToolTipRelativeDisplay
        Public Property Position As ToolTipPosition
        Public Property Sticky As Boolean
    End Class

    Public Class RadTextBox
        Inherits TextBox
        Public Property Skin As String
        Public Property EmptyMessage As String

        Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
            writer.AddAttribute("placeholder", EmptyMessage)
            MyBase.AddAttributesToRender(writer)
        End Sub
    End Class

    ''' <summary>The client side of the stand-in: Telerik.Web.UI.js once, then one $create a control.</summary>
    Friend Module ClientLibrary
        Private ReadOnly Library As String = New IO.StreamReader(GetType(ClientLibrary).Assembly.GetManifestResourceStream("Telerik.Web.UI.js")).ReadToEnd()

        Sub Register(control As Control, typeName As String, config As Object)
            Dim scripts As ClientScriptManager = control.Page.ClientScript
            scripts.GetPostBackEventReference(control, "")
            scripts.RegisterStartupScript(GetType(ClientLibrary), "library", Library, True)
            scripts.RegisterStartupScript(GetType(ClientLibrary), control.ClientID, String.Format(
                "Sys.Application.add_init(function () {{ $create(Telerik.Web.UI.{0}, {{ config: {1} }}, null, null, $get(""{2}"")); }});",
                typeName, New JavaScriptSerializer().Serialize(config), control.ClientID), True)
        End Sub
    End Module

End Namespace
