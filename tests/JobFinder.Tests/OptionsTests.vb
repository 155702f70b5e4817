''' <summary>
''' Checks the options menu: choosing sites, the on/off toggles, finding on start and the update
''' check. Settings are checked after a click and again after Restart, proving that each is both
''' applied and saved. Clicks that open a modal dialog are preceded by OnDialog or AnswerDialog,
''' whose timer acts on the dialog while PerformClick blocks. Values that the handler captures, such
''' as the margin, are read only after the click returns.
''' </summary>
Public Class OptionsTests

    <Fact>
    Sub ChooseSitesKeepsTheCheckedSitesForFindAndRestart()
        Dim frm As frmJobFinder = StartProgram()
        Dim iRightMargin As Integer
        OnDialog(Sub(dlg)
                     ' Measured while the chooser shows; compared later with the left margin, this
                     ' checks that the provider panel is centred.
                     iRightMargin = dlg.ClientSize.Width - Chooser.pnlProviders.Right
                     ' All off then Reverse leaves every site checked; unchecking items 1 and 3
                     ' then leaves, for sites A, B, C and D, just A and C.
                     Chooser.btnAllOff.PerformClick()
                     Chooser.btnReverse.PerformClick()
                     Chooser.lvwProviders.Items(1).Checked = False
                     Chooser.lvwProviders.Items(3).Checked = False
                     Chooser.btnDone.PerformClick()
                 End Sub)
        frm.tsmChooseSites.PerformClick()
        Assert.Equal(Chooser.pnlProviders.Left, iRightMargin)
        ' The main window must be enabled again once the chooser closes.
        Assert.True(frm.Enabled)
        Dim sOn() As String = JobProviders.Cast(Of Provider).Where(Function(p, i) i <> 1 And i <> 3).Select(Function(p) p.Name).ToArray
        Assert.Equal(sOn, CurrentProviders.Cast(Of Provider).Select(Function(p) p.Name).ToArray)
        Find(frm, "nurse")
        ' A search opens one tab for each checked site, in the same order.
        Assert.Equal(sOn, TabNames(frm))

        frm = Restart(frm)
        Assert.Equal(sOn, CurrentProviders.Cast(Of Provider).Select(Function(p) p.Name).ToArray)
        frm.Close()
    End Sub

    <Fact>
    Sub TogglesAreCheckedAndKeptAfterARestart()
        Dim frm As frmJobFinder = StartProgram()
        ' A clean start sets every flag to False, so a single click checks each toggle.
        For Each tsm As ToolStripMenuItem In {frm.tsmBlockPopups, frm.tsmStayOnTop, frm.tsmCheckOnStartup}
            tsm.PerformClick()
            Assert.True(tsm.Checked)
        Next
        Assert.True(bBlockPops And bTopmost And bAutoCheck And frm.TopMost)

        frm = Restart(frm)
        Assert.True(frm.tsmBlockPopups.Checked And frm.tsmStayOnTop.Checked And frm.tsmCheckOnStartup.Checked)
        ' A second click unchecks the toggle and must drop TopMost on the form as well as the
        ' flag.
        frm.tsmStayOnTop.PerformClick()
        Assert.False(frm.TopMost Or bTopmost)
        frm.Close()
    End Sub

    <Fact>
    Sub AutoFindFindsOnceAfterStartWithTheRestoredFields()
        Dim frm As frmJobFinder = StartProgram()
        frm.tsmAutoFind.PerformClick()
        Assert.True(frm.tsmAutoFind.Checked)
        ' This search leaves the fields filled, so they are saved on close.
        Find(frm, "welder")

        frm = Restart(frm)
        Assert.True(frm.tmrAutoStart.Enabled)
        Dim dtEnd As Date = Now.AddSeconds(8)
        ' The timer ticks only while messages are pumped, so the loop runs DoEvents for up to 8
        ' seconds until a second entry appears.
        While frm.tscTargets.Items.Count = 1 And Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Assert.Equal(2, frm.tscTargets.Items.Count)
        Dim rce As ResultCacheEntry = frm.tscTargets.SelectedItem
        Assert.Equal({"welder", "Columbus", "OH"}, {rce.AllWords, rce.City, rce.State})
        ' The timer stops after its first tick, so the search runs only once.
        Assert.False(frm.tmrAutoStart.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Sub CheckNowAnswersNewerCurrentOrUnreachable()
        Dim sInfo As String = "/tmp/JobFinder.Tests.update.xml"
        Dim frm As frmJobFinder = StartProgram()
        ' A far-future post date must count as newer and 2001 as older; "No" declines the offer
        ' for the newer one.
        For Each sPosted As String In {"2999-01-01", "2001-01-01"}
            System.IO.File.WriteAllText(sInfo, "<UpdateInfo><Program>JobFinder 9</Program><PostDate>" & sPosted & "</PostDate><DownloadLink>http://localhost/JobFinder.exe</DownloadLink></UpdateInfo>")
            AnswerDialog(If(sPosted.StartsWith("2999"), "No", "OK"))
            frm.tsmCheckNow.PerformClick()
            Assert.Contains(If(sPosted.StartsWith("2999"), "JobFinder 9 of 2999-01-01 is available", "is current"), sDialogText)
        Next

        ' With the file gone, the check must say the source could not be reached.
        System.IO.File.Delete(sInfo)
        AnswerDialog("OK")
        frm.tsmCheckNow.PerformClick()
        Assert.Contains("could not be reached", sDialogText)
        frm.Close()
    End Sub

    <Fact>
    Sub AnUpdateIsNewerOnlyWhenPostedAfterTheProgramFile()
        Dim frm As frmJobFinder = StartProgram()
        Dim uiNew As New UpdateInfo With {.PostDate = "2020-06-15"}
        ' A 2020-06-15 post date is newer than a file time of 11 PM the day before, but not newer
        ' than 1 AM on the same day.
        Assert.True(frm.IsNewer(uiNew, #6/14/2020 11:00:00 PM#))
        Assert.False(frm.IsNewer(uiNew, #6/15/2020 1:00:00 AM#))
        ' A post date that is not a date never counts as newer.
        uiNew.PostDate = "soon"
        Assert.False(frm.IsNewer(uiNew, #1/1/2000#))
        ' When nothing answers at the address, GetUpdateInfo returns Nothing instead of throwing.
        Assert.Null(frm.GetUpdateInfo("http://127.0.0.1:9/update.xml"))
        frm.Close()
    End Sub

End Class
