Imports OpenQA.Selenium
Imports OpenQA.Selenium.Interactions

''' <summary>Dragging a folder or Password List onto a folder moves it there in the data file.</summary>
Public Class DragTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    ''' <summary>Drags the source node's text onto the destination's, at its centre or by the offset from it.</summary>
    Private Shared Sub Drag(browser As IWebDriver, source As String, destination As String, Optional offsetY As Integer = 0)
        ' Offsets are taken from the destination text as the doc comment says. A 10-pixel move off
        ' the source comes before the move to the destination.
        Call New Actions(browser).ClickAndHold(Site.NodeText(browser, source)).MoveByOffset(0, 10).MoveToElement(Site.NodeText(browser, destination), 0, offsetY).Release().Perform()
    End Sub

    <Fact>
    Public Sub ListDraggedOntoAFolderIsUnderItAfterTheReload()
        Using browser = site.Browser()
            ' Dropping list 10 onto folder 11 must nest it there on the page and in the data file.
            ' Folder 11 must then show rtMinus, since the drop handler keeps the destination open.
            Drag(browser, "10", "11")
            Site.WaitFor(Function() browser.FindElements(By.XPath("//li[@data-value='11']//li[@data-value='10']")).Count = 1)
            Assert.Equal("11", site.ParentOf("10"))
            Assert.Equal("rtMinus", browser.FindElement(By.XPath("//li[@data-value='11']/div/span[1]")).GetAttribute("class"))
            Dim height As Integer = browser.FindElement(By.XPath("//li[@data-value='6']/div")).Size.Height
            ' An offset of 1 minus half the row height lands one pixel below the top of node 6's
            ' row (height 24 gives -11 from the centre at 12). A drop there puts 10 beside node 6,
            ' which the wait checks as parent "0".
            Drag(browser, "10", "6", 1 - height \ 2)
            Site.WaitFor(Function() site.ParentOf("10") = "0")
        End Using
    End Sub

    <Fact>
    Public Sub ListDroppedOntoAListIsRefusedWhileListsDoNotNest()
        Using browser = site.Browser()
            ' Dropping list 9 onto list 13 is refused on the client with an alert. The source
            ' field is left empty and the data file keeps 9 under Home.
            Drag(browser, "9", "13")
            Dim message As String = Nothing
            Site.WaitFor(Function()
                             message = browser.SwitchTo().Alert().Text
                             Return True
                         End Function)
            Assert.Contains("cannot be moved into another Password List", message)
            browser.SwitchTo().Alert().Accept()
            Assert.Equal("", browser.FindElement(By.Id("SourceNodeValue")).GetAttribute("value"))
            Assert.Equal("0", site.ParentOf("9"))
        End Using
    End Sub

    <Fact>
    Public Sub FolderPostedIntoItsOwnChildIsRefused()
        Dim before As String = IO.File.ReadAllText(site.DataFile)
        Dim client As New Client(site)
        client.Get()
        ' Posting straight to the drop button skips the client's checks. Moving 1 into its child 2
        ' is refused because PathTo("2") contains "1".
        client.PostBack("ProcessNodeDropButton", "", New Dictionary(Of String, String) From {
            {"ParentNodeValueBeforeDrag", "0"}, {"SourceNodeValue", "1"}, {"DestNodeValue", "2"}})
        Assert.Equal(before, IO.File.ReadAllText(site.DataFile))
        ' Row 99 does not exist, so PathTo gives an empty path and the destination is not "0".
        ' Move refuses, and the file must be byte-for-byte unchanged.
        client.PostBack("ProcessNodeDropButton", "", New Dictionary(Of String, String) From {
            {"ParentNodeValueBeforeDrag", "0"}, {"SourceNodeValue", "1"}, {"DestNodeValue", "99"}})
        Assert.Equal(before, IO.File.ReadAllText(site.DataFile))
    End Sub
End Class
