''' <summary>Searching the tree by name, showing favourite Password Lists only, and erasing either.</summary>
Public Class SearchTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site
    Private ReadOnly client As Client
    ''' <summary>
    ''' The default view: Nodes() adds "+" only to open nodes, so only the root is open and the six
    ''' top-level folders are closed.
    ''' </summary>
    Private ReadOnly wholeTree As String() = {"Passwords Home+", "Applications", "Cloud", "Infrastructure", "Banking", "Personal", "Service Accounts"}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own cookie session, while
    ''' the Site fixture and its data folder are shared across the class.
    ''' </summary>
    Public Sub New(site As Site)
        Me.site = site
        client = New Client(site)
        ' The first GET fills client.Html, whose hidden and text inputs every later PostBack sends
        ' back.
        client.Get()
    End Sub


    <Fact>
    Public Sub SearchShowsTheMatchingListWithItsFoldersOpenAndTheEraseButton()
        ' The mixed-case "wINDOWS" still finds "Windows Servers", and the expected list shows each
        ' ancestor opened ("+") down to that one match.
        Dim html As String = client.PostBack("RadComboBox1", "", New Dictionary(Of String, String) From {{"RadComboBox1", "wINDOWS"}})
        Assert.Equal({"Passwords Home+", "Infrastructure+", "Servers+", "Windows Servers"}, client.Nodes())
        Assert.Contains("id=""EraseButton""", html)
    End Sub

    <Fact>
    Public Sub SearchButtonWithNoMatchLeavesPasswordsHomeAlone()
        ' An empty event target plus the SearchButton.x/.y pair is how a browser posts an
        ' image-button click; with no match even the root stays closed.
        client.PostBack("", "", New Dictionary(Of String, String) From {{"RadComboBox1", "<no such list>"}, {"SearchButton.x", "4"}, {"SearchButton.y", "4"}})
        Assert.Equal({"Passwords Home"}, client.Nodes())
    End Sub

    <Fact>
    Public Sub FavouritesOnThenOffEmptyingTheSearch()
        client.PostBack("RadComboBox1", "", New Dictionary(Of String, String) From {{"RadComboBox1", "cloud"}})
        ' The toggle is posted from the search results page, so the expected tree shows the
        ' favourites replacing the "cloud" search.
        Dim html As String = client.PostBack("ToggleFavoritesButton")
        Assert.Equal({"Passwords Home+", "Applications+", "Databases", "Infrastructure+", "Servers+", "Windows Servers", "Banking"}, client.Nodes())
        ' The attribute order of the hidden field is not fixed, so the pattern accepts value
        ' before or after id.
        Assert.Matches("id=""ShowFavoritePasswordLists"" value=""True""|value=""True"" [^>]*id=""ShowFavoritePasswordLists""", html)
        ' The search box is emptied by the toggle, so no input may still carry "cloud".
        Assert.DoesNotMatch("<input [^>]*value=""cloud""", html)
        Assert.Contains("id=""EraseButton""", html)
        html = client.PostBack("ToggleFavoritesButton")
        Assert.Equal(wholeTree, client.Nodes())
        Assert.DoesNotContain("id=""EraseButton""", html)
    End Sub

    <Fact>
    Public Sub EraseAfterASearchGivesTheWholeTreeAndHidesItself()
        ' "servers" matches two leaves under the same parent, and both appear under one opened
        ' "Servers+".
        client.PostBack("RadComboBox1", "", New Dictionary(Of String, String) From {{"RadComboBox1", "servers"}})
        Assert.Equal({"Passwords Home+", "Infrastructure+", "Servers+", "Linux Servers", "Windows Servers"}, client.Nodes())
        ' The Erase click is posted the same way as an image button, with only its coordinates.
        Dim html As String = client.PostBack("", "", New Dictionary(Of String, String) From {{"EraseButton.x", "4"}, {"EraseButton.y", "4"}})
        Assert.Equal(wholeTree, client.Nodes())
        Assert.DoesNotContain("id=""EraseButton""", html)
    End Sub
End Class
