Imports OpenQA.Selenium

''' <summary>Expanding or collapsing every folder and list, and the toggle links' visibility.</summary>
Public Class ToggleTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ToggleOpensEverythingThenClosesItAndForgetsOpenBranches()
        Dim client As New Client(site)
        ' The same session first marks node 13 expanded on the processnode page, so the later
        ' toggle must also clear that remembered branch.
        client.Send(site.Url.Replace("passwords", "processnode") & "?NodeValue=13&Expanded=true", Nothing)
        client.Get()
        ' This toggle opens every folder and list, giving the 15 entries below.
        client.PostBack("TogglePLButton2")
        Assert.Equal({"Passwords Home+", "Applications+", "Databases", "Web Applications", "Cloud+", "Cloud Accounts", "Infrastructure+", "Servers+",
                      "Linux Servers", "Windows Servers", "Network Devices", "Banking", "Personal", "Service Accounts+", "SQL Service Accounts"}, client.Nodes())
        ' A plain GET still shows 15 entries, so the open state lives in the session rather than
        ' in one response.
        client.Get()
        Assert.Equal(15, client.Nodes().Count)
        client.PostBack("TogglePLButton2")
        ' After the second toggle "Service Accounts" has no "+", so the branch opened through
        ' processnode is forgotten too.
        Assert.Equal({"Passwords Home+", "Applications", "Cloud", "Infrastructure", "Banking", "Personal", "Service Accounts"}, client.Nodes())
    End Sub

    <Fact>
    Public Sub ToggleVisibilityFalseHidesTheToggleLinksAndAQuoteLeavesTheScriptWorking()
        Using browser = site.Browser()
            browser.Navigate().GoToUrl(site.Url & "?ToggleVisibility=false")
            ' Navigation reloads the page, so the check is polled until the link is hidden.
            Site.WaitFor(Function() Not browser.FindElement(By.Id("TogglePLButton2")).Displayed)
            Assert.False(browser.FindElement(By.Id("ToggleFavoritesButton")).Displayed)
            ' The apostrophe goes into the page script; the tree getting a height in its style
            ' shows the script still ran.
            browser.Navigate().GoToUrl(site.Url & "?ToggleVisibility=it's")
            Site.WaitFor(Function() browser.FindElement(By.Id("RadTreeView1")).GetAttribute("style").Contains("height"))
            Assert.True(browser.FindElement(By.Id("TogglePLButton2")).Displayed)
            Assert.True(browser.FindElement(By.Id("ToggleFavoritesButton")).Displayed)
        End Using
    End Sub
End Class
