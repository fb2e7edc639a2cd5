''' <summary>The page opens with Passwords Home, its first level from the data file and the account's settings.</summary>
Public Class PageTests
    Implements IClassFixture(Of Site)
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub OpensWithTheFirstLevelAndTheSettings()
        Dim client As New Client(site)
        ' The query string's ToggleVisibility value is expected back among the page's script
        ' variables below.
        Dim html As String = client.Get("?ToggleVisibility=on")
        Assert.Equal({"Passwords Home+", "Applications", "Cloud", "Infrastructure", "Banking", "Personal", "Service Accounts"}, client.Nodes())
        ' Home renders open, with rtMinus.
        Assert.Contains("<li class=""rtLI"" data-value=""0""><div class=""rtTop""><span class=""rtMinus"">", html)
        ' List 9 has no children, so it renders rtSp. Its row's Folder, Private and
        ' PropagatePermissions values appear as attributes of its list item.
        Assert.Contains("data-value=""9"" Folder=""False"" Private=""True"" PropagatePermissions=""False""><div class=""rtTop""><span class=""rtSp"">", html)
        ' Folder 1 has children but is closed on first load, so it renders rtPlus.
        Assert.Contains("data-value=""1"" Folder=""True"" Private=""False"" PropagatePermissions=""True""><div class=""rtTop""><span class=""rtPlus"">", html)
        Assert.Contains("placeholder=""Search Password Lists or Folders ...""", html)
        For Each id As String In {"SearchButton", "TogglePLButton2", "ToggleFavoritesButton", "ProcessNodeDropButton", "ClickedNode", "ShowFavoritePasswordLists"}
            Assert.Contains($"id=""{id}""", html)
        Next
        ' The expected values are those of the account's settings, which Session_Start copies from
        ' appSettings into the Session.
        For Each setting As String In {"UserAccountSiteID = '1'", "AllowViewPasswordListPermissions = 'True'", "NestedPasswordLists = 'False'",
                "CreatePasswordFolders = 'True'", "CreateSharedPasswordLists = 'True'", "CreatePrivatePasswordLists = 'False'",
                "CreateSharedPasswordListsPasswordsHome = 'False'", "CreatePrivatePasswordListsPasswordsHome = 'True'",
                "CreateFoldersPasswordsHome = 'True'", "ToggleVisibility = 'on'"}
            Assert.Contains("var " & setting & ";", html)
        Next
    End Sub
End Class
