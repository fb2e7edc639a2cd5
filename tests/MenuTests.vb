Imports OpenQA.Selenium
Imports OpenQA.Selenium.Interactions

''' <summary>The context menu's actions, choosing a node, and the tree's size.</summary>
Public Class MenuTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    ''' <summary>Closes an open menu and right-clicks the node; "1" for each enabled item, "0" for each disabled one.</summary>
    Private Shared Function MenuStates(browser As IWebDriver, value As String) As String
        ' Clicking the search box first closes any menu left open by an earlier call.
        browser.FindElement(By.Id("RadComboBox1")).Click()
        Call New Actions(browser).ContextClick(Site.NodeText(browser, value)).Perform()
        Assert.True(browser.FindElement(By.Id("MainContextMenu")).Displayed)
        ' One character for each menu item, in menu order.
        Return String.Concat(browser.FindElements(By.CssSelector("#MainContextMenu a.rmLink")).Select(Function(a) If(a.GetAttribute("class").Contains("rmDisabled"), "0", "1")))
    End Function

    <Fact>
    Public Sub MenuItemsFollowTheAccountsSettingsOnHomeAFolderAndAList()
        Using browser = site.Browser()
            ' Checks Passwords Home, folder 1 and list 9. Each five-character string gives the
            ' states of the five items in order, as the account's settings and the node's kind
            ' decide.
            Assert.Equal("11000", MenuStates(browser, "0"))
            Assert.Equal("10111", MenuStates(browser, "1"))
            Assert.Equal("00011", MenuStates(browser, "9"))
        End Using
    End Sub

    <Fact>
    Public Sub AnEnabledItemOpensItsPageAndADisabledOneNothing()
        Using browser = site.Browser()
            MenuStates(browser, "0")
            ' EditProperties is disabled on Home, so clicking it must open no window.
            browser.FindElement(By.CssSelector("#MainContextMenu li[data-value='EditProperties']")).Click()
            Assert.Single(browser.WindowHandles)
            MenuStates(browser, "1")
            browser.FindElement(By.CssSelector("#MainContextMenu li[data-value='EditProperties']")).Click()
            Site.WaitFor(Function() browser.WindowHandles.Count = 2)
            browser.SwitchTo().Window(browser.WindowHandles(1))
            ' The new window's URL carries the clicked node's ID and the account's
            ' UserAccountSiteID.
            Assert.EndsWith("/navigation/EditProperties.aspx?PasswordListID=1&UserAccountSiteID=1", browser.Url)
        End Using
    End Sub

    <Fact>
    Public Sub AClickedNodeStaysSelectedAfterAPostBackAndTheTreeFillsThePanel()
        Using browser = site.Browser()
            Dim panel As Integer = browser.FindElement(By.Id("MainPanel")).Size.Height
            ' The tree is expected to be exactly 70 pixels shorter than the panel.
            Assert.Equal(panel - 70, browser.FindElement(By.Id("RadTreeView1")).Size.Height)
            ' Clicking node 11 fills ClickedNode, and the expand click posts it back. Page_Load
            ' then stores 11 as the chosen node, so it stays selected and the page script reports
            ' it.
            Site.NodeText(browser, "11").Click()
            browser.FindElement(By.XPath("//li[@data-value='1']/div/span[1]")).Click()
            Site.WaitFor(Function() browser.FindElements(By.XPath("//li[@data-value='2']")).Count = 1)
            Assert.Contains("rtSelected", Site.NodeText(browser, "11").GetAttribute("class"))
            Assert.Contains("var PasswordListID = '11';", browser.PageSource)
            ' After the window shrinks, the tree must follow the panel's new height and keep the
            ' 70-pixel gap.
            browser.Manage().Window.Size = New Drawing.Size(800, 600)
            Site.WaitFor(Function() browser.FindElement(By.Id("RadTreeView1")).Size.Height = browser.FindElement(By.Id("MainPanel")).Size.Height - 70)
            Assert.NotEqual(panel, browser.FindElement(By.Id("MainPanel")).Size.Height)
        End Using
    End Sub

    <Fact>
    Public Sub AChosenNodeIsSelectedWithItsFoldersOpen()
        Dim client As New Client(site)
        client.Get()
        ' A bare postback carrying ClickedNode 3 makes Windows Servers the chosen node in the
        ' Session. The next plain GET still opens its path 1 and 2 and marks it selected.
        client.PostBack("", "", New Dictionary(Of String, String) From {{"ClickedNode", "3"}})
        client.Get()
        Assert.Equal({"Passwords Home+", "Applications", "Cloud", "Infrastructure+", "Servers+", "Linux Servers", "Windows Servers",
                      "Network Devices", "Banking", "Personal", "Service Accounts"}, client.Nodes())
        Assert.Contains("<span class=""rtIn rtSelected"">Windows Servers<", client.Html)
    End Sub
End Class
