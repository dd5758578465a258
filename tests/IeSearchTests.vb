''' <summary>
''' Checks how the IE search tab keeps the SearchScopes registry key and the saved engine names and
''' URLs in step. It covers which engines are listed and ticked, how ticking writes or removes a
''' scope key, and how replacing an engine rewrites both copies of its URL.
''' </summary>
Public Class IeSearchTests

    Private Const SEARCH_SCOPES As String = "Software\Microsoft\Internet Explorer\SearchScopes"
    Private ReadOnly Settings As TweakVista.My.MySettings = TweakVista.My.MySettings.Default

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with no scope keys and empty
    ''' saved lists; passing False lets the delete go through when the key is absent.
    ''' </summary>
    Public Sub New()
        Registry.CurrentUser.DeleteSubKeyTree(SEARCH_SCOPES, False)
        Settings.SearchEngineNames.Clear()
        Settings.SearchEngineURLs.Clear()
    End Sub

    <Fact>
    Public Sub ListHoldsInstalledProvidersByDisplayNameAndSavedOnesUnticked()
        Dim Provider As RegistryKey = Registry.CurrentUser.CreateSubKey(SEARCH_SCOPES & "\{0633EE93-D776-472f-A0FF-E1416B8B2E3A}")
        Provider.SetValue(Nothing, "")
        Provider.SetValue("DisplayName", "Live Search")
        Provider.SetValue("URL", "http://live.example/?q={searchTerms}")
        Settings.SearchEngineNames.Add("Saved Engine")
        Settings.SearchEngineURLs.Add("http://saved.example/?q={searchTerms}")

        Using Main As frmMain = ShowMain()
            Assert.Equal({"Live Search", "Saved Engine"}, Main.clbIESearchEngines.Items.Cast(Of String))
            Assert.Equal({"Live Search"}, Main.clbIESearchEngines.CheckedItems.Cast(Of String))
        End Using
        ' After the form closes, the installed engine has been appended after the saved one in the
        ' settings, with names and URLs at matching positions.
        Assert.Equal({"Saved Engine", "Live Search"}, Settings.SearchEngineNames.Cast(Of String))
        Assert.Equal({"http://saved.example/?q={searchTerms}", "http://live.example/?q={searchTerms}"}, Settings.SearchEngineURLs.Cast(Of String))
    End Sub

    <Fact>
    Public Sub TickingAnEngineWritesItsKeyAndUntickingDeletesIt()
        Settings.SearchEngineNames.Add("Saved Engine")
        Settings.SearchEngineURLs.Add("http://saved.example/?q={searchTerms}")

        Using Main As frmMain = ShowMain()
            Main.clbIESearchEngines.SetItemChecked(0, True)
            Dim Scopes As RegistryKey = Registry.CurrentUser.OpenSubKey(SEARCH_SCOPES)
            ' Ticking a saved engine creates exactly one scope key whose name the test does not
            ' fix, so the key is found as the single subkey.
            Dim Engine As RegistryKey = Scopes.OpenSubKey(Scopes.GetSubKeyNames.Single)
            Assert.Equal("Saved Engine", Engine.GetValue("DisplayName"))
            Assert.Equal("http://saved.example/?q={searchTerms}", Engine.GetValue("URL"))

            Main.clbIESearchEngines.SetItemChecked(0, False)
            Assert.Empty(Registry.CurrentUser.OpenSubKey(SEARCH_SCOPES).GetSubKeyNames)
        End Using
    End Sub

    <Fact>
    Public Sub ReplacingAnEngineRewritesItsKeyAndSavedUrl()
        Dim Provider As RegistryKey = Registry.CurrentUser.CreateSubKey(SEARCH_SCOPES & "\{0633EE93-D776-472f-A0FF-E1416B8B2E3A}")
        Provider.SetValue("DisplayName", "Live Search")
        Provider.SetValue("URL", "http://live.example/?q={searchTerms}")

        Using Main As frmMain = ShowMain()
            ShowTab(Main, Main.tabIESearch)
            ' The answers are used in order: the engine name is typed, Yes is pressed on the
            ' message box that follows, the results URL is typed, and OK is pressed on the last
            ' input box with its text kept.
            AnswerDialogs("Live Search", "Yes", "http://live.example/results?q=TweakVista&go=1", Nothing)
            Main.cmdIENewSearchEngine.PerformClick()
            Assert.Equal({"Live Search"}, Main.clbIESearchEngines.CheckedItems.Cast(Of String))
        End Using
        ' The search word in the sample URL is swapped for {searchTerms}, so q=TweakVista&go=1
        ' becomes q={searchTerms}&go=1, both in the settings and in the existing scope key.
        Assert.Equal({"http://live.example/results?q={searchTerms}&go=1"}, Settings.SearchEngineURLs.Cast(Of String))
        Assert.Equal("http://live.example/results?q={searchTerms}&go=1", Registry.CurrentUser.OpenSubKey(SEARCH_SCOPES & "\{0633EE93-D776-472f-A0FF-E1416B8B2E3A}").GetValue("URL"))
    End Sub

End Class
