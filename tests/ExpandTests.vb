Imports OpenQA.Selenium

''' <summary>Expanding a node loads its children on demand; the branches the user opened stay open.</summary>
Public Class ExpandTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ExpandPostBackLoadsASecondLevelNodeUnderItsOpenParent()
        Dim client As New Client(site)
        client.Get()
        ' The argument walks 0, 1 and 2. Nodes 1 and 2 are still empty, so NodeExpand loads each
        ' in turn and Infrastructure's Servers branch appears.
        client.PostBack("RadTreeView1", "Expand:0/1/2")
        Assert.Equal({"Passwords Home+", "Applications", "Cloud", "Infrastructure+", "Servers+", "Linux Servers", "Windows Servers",
                      "Network Devices", "Banking", "Personal", "Service Accounts"}, client.Nodes())
    End Sub

    <Fact>
    Public Sub ProcessNodeRecordsOpenAndClosedNodesInTheSession()
        Dim client As New Client(site)
        Dim processNode As String = site.Url.Replace("passwords", "processnode")
        ' Recording 13 as open makes the next full page load build Service Accounts with its
        ' child.
        client.Send(processNode & "?NodeValue=13&Expanded=true", Nothing)
        client.Get()
        Assert.Equal({"Service Accounts+", "SQL Service Accounts"}, client.Nodes().Skip(6))
        ' Without NodeValue, processnode returns early, so node 13 stays open.
        client.Send(processNode, Nothing)
        client.Get()
        Assert.Equal({"Service Accounts+", "SQL Service Accounts"}, client.Nodes().Skip(6))
        ' Expanded=false removes 13 from the Session's open nodes, so it is built closed again.
        client.Send(processNode & "?NodeValue=13&Expanded=false", Nothing)
        client.Get()
        Assert.Equal({"Service Accounts"}, client.Nodes().Skip(6))
    End Sub

    <Fact>
    Public Sub BrowserExpandsOnDemandAndCollapsesInThePage()
        Using browser = site.Browser()
            Dim toggle = Function() browser.FindElement(By.XPath("//li[@data-value='1']/div/span[1]"))
            ' The first click loads node 2 through a postback. The second only hides it in the
            ' browser, then reports the close to processnode through the hidden frame.
            toggle().Click()
            Site.WaitFor(Function() browser.FindElements(By.XPath("//li[@data-value='2']")).Count = 1)
            toggle().Click()
            Assert.False(browser.FindElement(By.XPath("//li[@data-value='2']")).Displayed)
            Site.WaitFor(Function() browser.ExecuteScript("return $get('processnode_frame').contentWindow.location.href").ToString().EndsWith("NodeValue=1&Expanded=false"))
            browser.Navigate().GoToUrl(site.Url)
            ' After the close is recorded, a fresh load leaves node 1 closed and empty, so node 2
            ' is not in the page at all.
            Assert.Empty(browser.FindElements(By.XPath("//li[@data-value='2']")))
        End Using
    End Sub
End Class
