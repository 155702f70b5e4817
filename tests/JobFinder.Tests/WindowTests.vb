''' <summary>
''' Checks the window-level commands and the layout of the main window. Exit from the menu and from
''' the toolbar both dispose the form, and the menu exit writes the new size to UserData.XML. Send
''' Link is checked by RecordPrograms, which puts a recording xdg-open first on PATH. The drag tests
''' move the borderless window through the Drag helper, and the sizing test checks each panel's
''' edges against the client area.
''' </summary>
Public Class WindowTests

    <Fact>
    Sub ExitClosesAndSavesTheNewSize()
        Dim frm As frmJobFinder = StartProgram()
        frm.Size = New Size(850, 600)
        frm.tsmExit.PerformClick()
        Assert.True(frm.IsDisposed)
        Dim sData As String = System.IO.File.ReadAllText(sAppPath & "UserData.XML")
        ' The size is stored as one V row for the width and another for the height.
        Assert.Contains("<V>850</V>", sData)
        Assert.Contains("<V>600</V>", sData)

        frm = StartProgram(False)
        frm.tsbExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Sub AboutShowsNameVersionAndDescription()
        Dim frm As frmJobFinder = StartProgram()
        AnswerDialog("OK")
        frm.tsmAbout.PerformClick()
        Assert.Contains("JobFinder 1.0.0", sDialogText)
        Assert.Contains("job sites", sDialogText)
        frm.Close()
    End Sub

    <Fact>
    Sub SendLinkMailsTheCurrentTabsSiteAndURL()
        Dim sHanded As String = RecordPrograms("xdg-open")
        Dim frm As frmJobFinder = StartProgram()
        ' Pressed before any tab exists, this click must hand nothing over; Handed then sees only
        ' the later line.
        frm.tsmSendLink.PerformClick()
        Find(frm, "nurse")
        frm.tsmSendLink.PerformClick()
        ' The subject is the first tab's name unescaped, and the body is the escaped URL of the
        ' current tab.
        Assert.Equal({"xdg-open mailto:?subject=" & TabNames(frm)(0) & "&body=" & Uri.EscapeDataString(frm.CurrentURL)}, Handed(sHanded, 1))
        frm.Close()
    End Sub

    <Fact>
    Sub PrintDoesNothingWithNoTab()
        Dim frm As frmJobFinder = StartProgram()
        frm.tsmPrintCurrentTab.PerformClick()
        frm.tsmPrintSelection.PerformClick()
        frm.tsmPrintPreview.PerformClick()
        ' With no tab, no print item may open a dialog.
        Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal))
        frm.Close()
    End Sub

    <Fact>
    Sub TheTopBarMovesAndTheGripResizesTheWindow()
        Dim frm As frmJobFinder = StartProgram()
        frm.Location = New Point(10, 10)
        frm.Size = New Size(900, 700)
        ' Drag presses at (5,5) and moves to (35,25), so the window moves from (10,10) to (40,30).
        Drag(frm.pbTop, 30, 20)
        Assert.Equal(New Point(40, 30), frm.Location)
        ' 900×700 grows by 50×40 to 950×740; dragging far past that point then clamps to
        ' MinimumSize.
        Drag(frm.pnlResizer, 50, 40)
        Assert.Equal(New Size(950, 740), frm.Size)
        Drag(frm.pnlResizer, -900, -900)
        Assert.Equal(frm.MinimumSize, frm.Size)
        frm.Close()
    End Sub

    <Fact>
    Sub ThePanelsFollowTheWindowsSize()
        Dim frm As frmJobFinder = StartProgram()
        For Each szWindow As Size In {New Size(900, 700), New Size(1000, 500)}
            frm.Size = szWindow
            ' The results panel stays 21 pixels narrower than the client area, and its bottom
            ' meets the bottom panel's top.
            Assert.Equal(frm.ClientSize.Width - 21, frm.pnlResultsMain.Width)
            Assert.Equal(frm.pnlBottom.Top, frm.pnlResultsMain.Bottom)
            Assert.InRange(frm.pnlTopRight.Right, frm.ClientSize.Width - 20, frm.ClientSize.Width)
            Assert.InRange(frm.pnlResizer.Right, frm.ClientSize.Width - 20, frm.ClientSize.Width)
        Next
        frm.Close()
    End Sub

End Class
