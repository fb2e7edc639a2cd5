Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome

''' <summary>The site served by host.sh from a copy of site/ in a folder whose name has a space, so the shipped data file never changes.</summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' The space in the name makes every path built from Folder need quoting in shell commands, as
    ''' done below.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & " site")
    Public ReadOnly Url As String
    Private ReadOnly host As Process

    Public Sub New()
        Dim repo As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the test output folder; TrimEnd makes GetDirectoryName return the parent
        ' instead of just dropping a trailing slash.
        Do Until File.Exists(Path.Combine(repo, "host.sh"))
            repo = Path.GetDirectoryName(repo.TrimEnd("/"c))
        Loop
        ' Copies site/ into Folder and waits, so the host never starts on a half-copied tree.
        Process.Start("cp", $"-r {repo}/site ""{Folder}""").WaitForExit()
        ' Port 0 makes the OS pick a free loopback port, which is read and then released for
        ' host.sh to bind.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Url = $"http://127.0.0.1:{port}/navigation/passwords.aspx"
        ' Stdin is redirected so that Dispose can close it to end the host.
        host = Process.Start(New ProcessStartInfo("bash", $"{repo}/host.sh ""{Folder}"" {port} --until-stdin-closes") With {
            .UseShellExecute = False, .RedirectStandardInput = True})
        ' Polls up to 120 times, 500 ms apart (about 60 s), because GetResponse throws
        ' WebException until the host answers.
        For attempt As Integer = 1 To 120
            Try
                Call New Client(Me).Get()
                Return
            Catch ex As WebException
                Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

    Public ReadOnly Property DataFile As String
        Get
            Return Path.Combine(Folder, "App_Data", "PasswordLists.xml")
        End Get
    End Property

    ''' <summary>The row's ParentID in the data file.</summary>
    Public Function ParentOf(id As String) As String
        ' Reads the file afresh on each call; First throws if no row has that ID, and a row
        ' without ParentID yields Nothing.
        Return XDocument.Load(DataFile).Root.Elements().First(Function(r) r.@ID = id).@ParentID
    End Function

    Public Function Browser() As ChromeDriver
        Dim options As New ChromeOptions() With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-background-networking", "--window-size=1000,900")
        Dim driver As New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
        driver.Navigate().GoToUrl(Url)
        ' The page is ready once its script has registered the tree component, which $find then
        ' returns.
        WaitFor(Function() CBool(driver.ExecuteScript("return $find('RadTreeView1') != null")))
        Return driver
    End Function

    Public Shared Function NodeText(browser As IWebDriver, value As String) As IWebElement
        ' Picks the text span of the tree item whose data-value matches, the same span
        ' Client.Nodes reads from HTML.
        Return browser.FindElement(By.XPath($"//li[@data-value='{value}']/div/span[@class[contains(., 'rtIn')]]"))
    End Function

    ''' <summary>Waits up to 20 seconds for the condition, which may throw while the page reloads.</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean))
        ' 100 tries of 200 ms each give the 20 seconds; WebDriverException covers elements that
        ' vanish or are missing during a reload.
        For attempt As Integer = 1 To 100
            Try
                If condition() Then Return
            Catch ex As WebDriverException
            End Try
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing stdin lets the host end; the wait is capped at 10 s before the copy is deleted
        ' recursively.
        host.StandardInput.Close()
        host.WaitForExit(10000)
        Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>One user's session over HTTP: GETs the page and posts it back as the browser would.</summary>
Public Class Client
    Private ReadOnly site As Site
    ''' <summary>
    ''' Shared by every request, so the server keeps one session for this client.
    ''' </summary>
    Private ReadOnly cookies As New CookieContainer()
    ''' <summary>
    ''' The last response body, which PostBack scrapes and Nodes parses.
    ''' </summary>
    Public Html As String

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    Public Function [Get](Optional query As String = "") As String
        Return Send(site.Url & query, Nothing)
    End Function

    Public Function Send(url As String, form As Dictionary(Of String, String)) As String
        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.CookieContainer = cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using writer As New StreamWriter(request.GetRequestStream())
                ' Only values are percent-escaped; keys such as "__EVENTTARGET" or
                ' "SearchButton.x" need no escaping.
                writer.Write(String.Join("&", form.Select(Function(f) f.Key & "=" & Uri.EscapeDataString(f.Value))))
            End Using
        End If
        ' GetResponse throws WebException on error statuses, which the Site constructor relies on
        ' while waiting.
        Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Html = reader.ReadToEnd()
        End Using
        Return Html
    End Function

    ''' <summary>Posts the last page back with its inputs, the changed values and the event target.</summary>
    Public Function PostBack(target As String, Optional argument As String = "", Optional values As Dictionary(Of String, String) = Nothing) As String
        Dim form As New Dictionary(Of String, String)()
        ' Only tags with a hidden or text type are posted; a missing value attribute posts "", and
        ' a later duplicate name overwrites an earlier one.
        For Each input As Match In Regex.Matches(Html, "<input [^>]*type=""(?:hidden|text)""[^>]*>")
            form(Regex.Match(input.Value, "name=""([^""]*)""").Groups(1).Value) = Web.HttpUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        ' Set after scraping so that they override the page's own __EVENTTARGET and
        ' __EVENTARGUMENT fields, and the caller's values are applied last.
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        For Each value In If(values, New Dictionary(Of String, String)())
            form(value.Key) = value.Value
        Next
        Return Send(site.Url, form)
    End Function

    ''' <summary>The tree's nodes in document order: value, text, and whether it is open.</summary>
    Public Function Nodes() As List(Of String)
        ' Each string is only the node text, plus "+" when its expander span has class rtMinus
        ' (open); e.g. an open "Infrastructure" gives "Infrastructure+".
        Return Regex.Matches(Html, "data-value=""(\d+)""[^>]*><div class=""rtTop""><span class=""(\w+)""></span><span class=""rtIn[^""]*"">([^<]*)<").
            Cast(Of Match)().Select(Function(m) m.Groups(3).Value & If(m.Groups(2).Value = "rtMinus", "+", "")).ToList()
    End Function
End Class
