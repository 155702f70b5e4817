''' <summary>
''' Checks what startup builds and restores: the search fields, the site lists, UserData.XML, the
''' result cache and the provider lookups. Each test changes state, restarts the program through
''' Restart or StartProgram(False), and then reads the restored state back. The last test writes a
''' one-row UserData.XML to check which values remain when rows are missing.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartBuildsTheFieldsAndSitesAndRestoresTheState()
        Dim frm As frmJobFinder = StartProgram()
        Assert.Equal(9, CurrentSearchForm.Panes(1).Fields.Count)
        ' On a clean start, every loaded site is also a current site.
        Assert.True(JobProviders.Count >= 4)
        Assert.Equal(JobProviders.Count, CurrentProviders.Count)
        ' The chosen state is saved on close and restored as the field's text.
        Field(frm, "cboState").SelectedItem = "OH"

        frm = Restart(frm)
        Assert.Equal("OH", Field(frm, "cboState").Text)
        frm.Close()
    End Sub

    <Fact>
    Sub UserDataKeepsEveryMiscRowInItsPlace()
        Dim frm As frmJobFinder = StartProgram()
        frm.Location = New Point(40, 30)
        frm.Size = New Size(900, 700)
        ' These settings come from separate Misc rows, so the restart proves that each row is read
        ' back into its own place.
        Field(frm, "cboAge").SelectedItem = "7"
        frm.tsmResultsFireFox.PerformClick()
        ' Set directly, since no menu item is pressed for it here.
        DefaultBrowser = BrowserTypes.BT_CHROME
        frm.tsmBlockPopups.PerformClick()
        frm.tsmStayOnTop.PerformClick()
        frm.tsmCheckOnStartup.PerformClick()

        frm = Restart(frm)
        Assert.Equal(New Point(40, 30), frm.Location)
        Assert.Equal(New Size(900, 700), frm.Size)
        Assert.Equal("7", Field(frm, "cboAge").Text)
        Assert.Equal(BrowserTypes.BT_FIREFOX, ResultsDest)
        Assert.Equal(BrowserTypes.BT_CHROME, DefaultBrowser)
        Assert.True(bBlockPops And bTopmost And bAutoCheck)
        ' Auto-find was never clicked, so it must still be off.
        Assert.False(bAutoFind)
        Assert.True(frm.tsmResultsFireFox.Checked And frm.tsmStayOnTop.Checked And frm.TopMost)
        frm.Close()
    End Sub

    <Fact>
    Sub CachedSearchesComeBackInRecentSearches()
        Dim frm As frmJobFinder = StartProgram()
        Dim rceFirst As ResultCacheEntry = Find(frm, "nurse")
        Find(frm, "welder")
        ' The selection at close is the entry that is selected after the restart.
        frm.tscTargets.SelectedItem = rceFirst

        frm = Restart(frm)
        Assert.Equal(2, frm.tscTargets.Items.Count)
        Dim rce As ResultCacheEntry = frm.tscTargets.SelectedItem
        Assert.Equal(rceFirst.ToString, rce.ToString)
        ' One page is kept for each site, and each page shows as a tab.
        Assert.Equal(JobProviders.Count, rce.WebResultPages.Count)
        Assert.Equal(TabNames(frm).Length, rce.WebResultPages.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub ProviderLookupsAnswerForLoadedSites()
        Dim frm As frmJobFinder = StartProgram()
        Chooser().lvwProviders.Items(0).Checked = False
        ' Saves the chooser's checks, so the restart loads the first site as unchecked.
        SaveSearchProviders()
        frm = Restart(frm)

        ' The chooser's second column holds the site name used by the lookups.
        Dim sOff As String = Chooser().lvwProviders.Items(0).SubItems(1).Text
        Dim sOn As String = Chooser().lvwProviders.Items(1).SubItems(1).Text
        ' FindJobProvider searches all loaded sites, FindCurrentProvider only the checked ones,
        ' and an unknown name gives Nothing.
        Assert.Equal(sOff, FindJobProvider(sOff).Name)
        Assert.Null(FindCurrentProvider(sOff))
        Assert.Contains("{AllWords}", FindCurrentProvider(sOn).URL)
        Assert.Null(FindJobProvider("No Such Site"))
        frm.Close()
    End Sub

    <Fact>
    Sub AShortOrMissingUserDataKeepsTheDefaults()
        Dim frm As frmJobFinder = StartProgram()
        frm.Close()
        ' Holds a single Misc row, so every later row is missing.
        System.IO.File.WriteAllText(sAppPath & "UserData.XML", "<UserData><Misc><V>F</V></Misc></UserData>")
        frm = StartProgram(False)
        ' The clean start set IE, yet Firefox is expected, while the results destination and the
        ' unselected state keep their clean values.
        Assert.Equal(BrowserTypes.BT_FIREFOX, DefaultBrowser)
        Assert.Equal(BrowserTypes.BT_LOCAL, ResultsDest)
        Assert.Equal(-1, Field(frm, "cboState").SelectedIndex)
        frm.Close()
    End Sub

End Class
