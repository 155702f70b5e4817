''' <summary>
''' Exercises the menus that act on the Recent Searches list, its results cache and cache files, and
''' on the search fields' drop-down lists. Each test starts clean through StartProgram and presses
''' menu items with PerformClick. AnswerDialog is always armed before a click that opens a dialog,
''' because the click blocks until the dialog closes and the helper's timer presses the button
''' meanwhile. Restart, or StartProgram(False), reopens with the saved data, so a test can check
''' what survived on disk.
''' </summary>
Public Class MenuTests

    <Fact>
    Sub RemoveEntryStaysRemovedAfterARestart()
        Dim frm As frmJobFinder = StartProgram()
        Find(frm, "nurse")
        ' Closing saves the cache, and StartProgram(False) keeps it, so the reopened program comes
        ' back with this search selected.
        frm.Close()
        frm = StartProgram(False)
        Dim rce As ResultCacheEntry = frm.tscTargets.SelectedItem
        ' The cache file name is the entry's text passed through FixFileName, with ".xml" added.
        Assert.True(System.IO.File.Exists(sCachePath & FixFileName(rce.ToString) & ".xml"))

        ' Removing must drop the list item, the in-memory cache entry, its file and every result
        ' tab.
        frm.tsmRemoveResults.PerformClick()
        Assert.Equal(0, frm.tscTargets.Items.Count)
        Assert.False(ResultsCache.Contains(rce.ToString))
        Assert.False(System.IO.File.Exists(sCachePath & FixFileName(rce.ToString) & ".xml"))
        Assert.Empty(TabNames(frm))

        ' After the restart the list is still empty, so nothing rebuilt the entry from disk.
        frm = Restart(frm)
        Assert.Equal(0, frm.tscTargets.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub ClearAndEditEntriesActOnRecentSearches()
        Dim frm As frmJobFinder = StartProgram()
        Dim rceNurse As ResultCacheEntry = Find(frm, "nurse")
        Find(frm, "welder")
        Find(frm, "cook")

        AnswerDialog("Cancel")
        frm.tsmEditResults.PerformClick()
        Assert.Equal(3, frm.tscTargets.Items.Count)

        ' The edit text keeps only the nurse entry and ends in an empty piece; the asserts expect
        ' the unnamed entries to be dropped and the empty piece to add nothing.
        AnswerDialog("OK", rceNurse.ToString & " | ")
        frm.tsmEditResults.PerformClick()
        Assert.Equal({rceNurse}, frm.tscTargets.Items.Cast(Of Object).ToArray)
        Assert.Equal(1, ResultsCache.Count)

        frm.tsmClearResults.PerformClick()
        Assert.Equal(0, frm.tscTargets.Items.Count)
        Assert.Equal(0, ResultsCache.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub FieldMenuRemovesClearsAndEditsTheFieldsList()
        Dim frm As frmJobFinder = StartProgram()
        Dim cbo As ComboBox = Field(frm, "txtAllWords")
        ' Each field and the Recent Searches box must carry its own context menu, or the menu
        ' items below act on nothing.
        Assert.Same(frm.cmsFields, cbo.ContextMenuStrip)
        Assert.Same(frm.cmsResults, frm.tscTargets.ComboBox.ContextMenuStrip)
        cbo.Items.AddRange({"nurse", "welder", "cook"})
        frm.cmsFields.Show(cbo, New Point(1, 1))
        'Mono sets the menu's SourceControl only on a right click
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.Invoke(frm.cmsFields, {cbo})

        ' Remove acts on the selected item of the combo the menu was shown on.
        cbo.SelectedItem = "welder"
        frm.tsmRemoveField.PerformClick()
        Assert.Equal({"nurse", "cook"}, cbo.Items.Cast(Of String).ToArray)

        ' The pipe-separated text replaces the whole list rather than adding to it.
        AnswerDialog("OK", "nurse|baker")
        frm.tsmEditFields.PerformClick()
        Assert.Equal({"nurse", "baker"}, cbo.Items.Cast(Of String).ToArray)

        frm.tsmClearFields.PerformClick()
        Assert.Equal(0, cbo.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub ASavedSearchOpensBackOnceWithItsPages()
        Dim frm As frmJobFinder = StartProgram()
        Dim rce As ResultCacheEntry = Find(frm, "nurse")
        ' The trailing separator is trimmed so the paths built below hold a single slash.
        Dim sDir As String = System.IO.Path.GetTempPath.TrimEnd("/"c)
        SaveResults(sDir, "JobFinder.Tests.search", rce.ToString, rce)
        ' Removing the entry first means only OpenSearch can bring it back.
        frm.tsmRemoveResults.PerformClick()

        frm.OpenSearch(sDir & "/JobFinder.Tests.search.xml")
        ' Opening the same file twice must still leave one entry.
        frm.OpenSearch(sDir & "/JobFinder.Tests.search.xml")
        Assert.Equal(1, frm.tscTargets.Items.Count)
        Assert.Equal(rce.ToString, frm.tscTargets.SelectedItem.ToString)
        Assert.Equal(rce.WebResultPages.Count, TabNames(frm).Length)

        ' A truncated XML file must be refused without adding an entry or throwing.
        System.IO.File.WriteAllText(sDir & "/JobFinder.Tests.broken.xml", "<Query><Added>")
        frm.OpenSearch(sDir & "/JobFinder.Tests.broken.xml")
        Assert.Equal(1, frm.tscTargets.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub SaveSearchWithNothingChosenSaysSo()
        Dim frm As frmJobFinder = StartProgram()
        ' With no search chosen, the answer is a message that names Recent Searches.
        AnswerDialog("OK")
        frm.tsmSaveSearch.PerformClick()
        Assert.Contains("Recent Searches", sDialogText)
        frm.Close()
    End Sub

End Class
