''' <summary>
''' Drive frmJobFinder through its own buttons and menu items with PerformClick, then check the
''' Recent Searches list, ResultsCache, the tabs, the progress panel and the programs handed URLs.
''' The tests read shared state such as CurrentProviders, ResultsCache and DefaultBrowser straight
''' from Globals. Each test starts the program, works on it and closes it.
''' </summary>
Public Class FindTests

    <Fact>
    Sub FindShowsOneTabPerChosenSiteAndANewRecentSearch()
        Dim frm As frmJobFinder = StartProgram()
        Dim rce As ResultCacheEntry = Find(frm, "night nurse")
        Assert.Equal(1, frm.tscTargets.Items.Count)
        Assert.Same(rce, ResultsCache(rce.ToString))
        Assert.Equal(CurrentProviders.Cast(Of Provider).Select(Function(p) p.Name).ToArray, TabNames(frm))
        ' FillURL escapes the space, so the words appear as night%20nurse in every page's URL.
        Assert.All(rce.WebResultPages.Cast(Of WebResultPage), Sub(wrp) Assert.Contains("night%20nurse", wrp.URL))
        Assert.True(frm.pnlProgress.Visible)
        ' the first chosen site stays named in the tooltip until its page completes.
        Assert.Contains(CurrentProviders(1).Name, frm.ttProgress.GetToolTip(frm.lblStatus))

        ' searching the same words again must not add a second item to the field's list.
        Find(frm, "night nurse")
        Assert.Equal(1, Field(frm, "txtAllWords").Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub FindWithNoSiteChosenSaysSoAndAddsNothing()
        Dim frm As frmJobFinder = StartProgram()
        ' unchecking every site and pressing Done leaves CurrentProviders empty after
        ' SetCurrentProviders.
        Chooser.lvwProviders.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(lvi) lvi.Checked = False)
        OnDialog(Sub(dlg) Chooser.btnDone.PerformClick())
        frm.tsmChooseSites.PerformClick()

        ' the answer is arranged before Find because btnSearch_Click's MsgBox waits for it.
        AnswerDialog("OK")
        Find(frm, "nurse")
        Assert.Contains("No site", sDialogText)
        Assert.Equal(0, frm.tscTargets.Items.Count)
        Assert.Equal(0, ResultsCache.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub StopHidesTheProgressPanel()
        Dim frm As frmJobFinder = StartProgram()
        Find(frm, "nurse")
        frm.btnStopSearch.PerformClick()
        Assert.False(frm.pnlProgress.Visible)
        frm.Close()
    End Sub

    <Fact>
    Sub FindHandsThePagesToTheOutsideBrowserChosen()
        Dim sHanded As String = RecordPrograms("firefox")
        Dim frm As frmJobFinder = StartProgram()
        ' the click sets ResultsDest through IndexOf minus one, and ShowOptions moves the check
        ' mark.
        frm.tsmResultsFireFox.PerformClick()
        Assert.True(frm.tsmResultsFireFox.Checked)
        Assert.False(frm.tsmResultsLocal.Checked)
        Find(frm, "welder")

        Dim sLines() As String = Handed(sHanded, CurrentProviders.Count)
        Assert.Equal(CurrentProviders.Count, sLines.Length)
        ' each recorded line starts with the program name and then an https URL that carries the
        ' search word.
        Assert.All(sLines, Sub(s) Assert.Matches("^firefox https://\S+welder", s))
        ' ShowResults exits before AddTab for outside destinations, so no tab exists.
        Assert.Empty(TabNames(frm))
        frm.Close()
    End Sub

    <Fact>
    Sub PickingAnEntryShowsItsPagesAndRefindFindsAgain()
        Dim frm As frmJobFinder = StartProgram()
        Dim rceNurse As ResultCacheEntry = Find(frm, "nurse")
        Find(frm, "welder")
        frm.tscTargets.SelectedItem = rceNurse
        Assert.Equal(2, frm.tscTargets.Items.Count)
        Assert.Contains("nurse", frm.CurrentURL)

        ' the wait makes the refound search's Added stamp, kept to whole seconds, differ from the
        ' first search's.
        Threading.Thread.Sleep(1100)
        frm.tsbRefind.PerformClick()
        Assert.Equal(3, frm.tscTargets.Items.Count)
        Assert.Equal("nurse", Field(frm, "txtAllWords").Text)
        Assert.NotSame(rceNurse, frm.tscTargets.SelectedItem)
        frm.tsbBack.PerformClick()
        frm.tsbForward.PerformClick()
        frm.Close()
    End Sub

    <Fact>
    Sub SendTabToBrowserHandsTheCurrentPageToTheDefaultBrowser()
        Dim sHanded As String = RecordPrograms("opera", "chrome")
        Dim frm As frmJobFinder = StartProgram()
        Find(frm, "nurse")
        frm.tsmDefaultBrowseOpera.PerformClick()
        Assert.Equal(BrowserTypes.BT_OPERA, DefaultBrowser)
        ' choosing a default browser also hands it the current page at once.
        Assert.Equal({"opera " & frm.CurrentURL}, Handed(sHanded, 1))
        frm.tsmDefaultBrowseChrome.PerformClick()
        Assert.Equal({"opera " & frm.CurrentURL, "chrome " & frm.CurrentURL}, Handed(sHanded, 2))
        frm.Close()
    End Sub

    <Fact>
    Sub URLsFillEachNamedFieldEncoded()
        Dim frm As frmJobFinder = StartProgram()
        Dim rce As New ResultCacheEntry With {.AllWords = "C# & .NET", .City = "St. Louis", .State = "MO"}
        ' "C# & .NET" becomes C%23%20%26%20.NET, and the unset {Zip} and {Radius} become empty
        ' text.
        Assert.Equal("q=C%23%20%26%20.NET&l=St.%20Louis+MO+&r=", frm.FillURL("q={AllWords}&l={City}+{State}+{Zip}&r={Radius}", rce))
        ' BrowserProgram maps index n to the nth program name.
        Assert.Equal({"iexplore", "firefox", "opera", "flock", "chrome"}, {1, 2, 3, 4, 5}.Select(Function(i) frm.BrowserProgram(i)).ToArray)
        frm.Close()
    End Sub

End Class
