''' <summary>
''' Runs the main window. It builds the search form from SearchForm.xml, turns each search into a
''' ResultCacheEntry with one filled URL per chosen site, and shows those pages either as tabs of
''' WebBrowser controls or in an outside browser program. Searches are kept in ResultsCache and in
''' the tscTargets list; picking one shows its pages again, and removing one also deletes its cache
''' file. Each tab Label holds its WebBrowser in Tag, and each WebBrowser holds its WebResultPage,
''' so tab, browser and URL lead to one another. lstLoading tracks the pages not yet completed for
''' the progress panel, and the options live in Globals, loaded at Load and saved at FormClosing.
''' </summary>
Public Class frmJobFinder

    '//the search whose pages the tabs show, the tab shown, and the sites still loading
    Private CurrentEntry As ResultCacheEntry
    Private lblCurrentTab As Label
    Private lstLoading As New List(Of String)
    ''' <summary>
    ''' where the mouse was pressed, relative to pbTop or pnlResizer; both move handlers measure the
    ''' drag from this point.
    ''' </summary>
    Private ptDragStart As Point
    ''' <summary>
    ''' the selection's text, kept from tsmPrintSelection_Click until the PrintPage event draws it.
    ''' </summary>
    Private sPrintText As String

    ''' <summary>
    ''' joins the entries in EditList's single text box, so an entry that holds this character comes
    ''' back split in two.
    ''' </summary>
    Private Const EDIT_SEPARATOR As String = "|"

#Region "Start and End"

    ''' <summary>
    ''' The order matters. Panes(1) is the first pane, since Collection counts from 1, and only that
    ''' pane's sites become JobProviders and only its fields get the field menu. The chooser is set
    ''' up before LoadSearchProviders and SetCurrentProviders, which reads its checked items.
    ''' ResultsCache is reset before RestoreCache fills it, and ShowOptions runs after
    ''' LoadUserConfig so the marks match the loaded settings. An exception at any step skips every
    ''' step after it.
    ''' </summary>
    Private Sub frmJobFinder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            System.IO.Directory.CreateDirectory(sCachePath)
            CurrentSearchForm = New SearchForms.SearchForm(sAppPath & "SearchForm.xml", pnlSearchForm)

            JobProviders = New Collection
            For Each URL As SearchForms.URLEntry In CurrentSearchForm.Panes(1).URLs
                JobProviders.Add(URL, URL.Name)
            Next
            For Each cbo As ComboBox In CurrentSearchForm.Panes(1).Fields
                cbo.ContextMenuStrip = cmsFields
            Next
            tscTargets.ComboBox.ContextMenuStrip = cmsResults
            pnlMenu.Width = mnuMain.PreferredSize.Width

            My.Forms.frmChooseProviders.Init()
            LoadSearchProviders()
            SetCurrentProviders()

            FormSize = Me.Size
            LoadUserConfig()
            ResultsCache = New Collection
            RestoreCache()
            ShowOptions()
            'the panels scaled to the font after the first Resize
            frmJobFinder_Resize(sender, e)

            ' the timer ticks only after Load returns, so the automatic search runs on a window
            ' that is fully set up.
            tmrAutoStart.Enabled = bAutoFind
            If bAutoCheck Then CheckForUpdates(False)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' the settings are saved first; because both calls share one Try, an exception there skips
    ''' SaveCache.
    ''' </summary>
    Private Sub frmJobFinder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SaveUserConfig()
            SaveCache()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the sites checked in the site chooser
    Private Sub SetCurrentProviders()
        Try
            ' rebuilt from scratch on each call, in the chooser's checked order; SubItems(1) holds
            ' the site name, used both to find the provider and as its key.
            CurrentProviders = New Collection
            For Each lvi As ListViewItem In My.Forms.frmChooseProviders.lvwProviders.CheckedItems
                CurrentProviders.Add(FindJobProvider(lvi.SubItems(1).Text), lvi.SubItems(1).Text)
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the menu's check marks and the window's TopMost, from the options
    Private Sub ShowOptions()
        Try
            ' the items stand in BrowserTypes order, BT_LOCAL at 0, so only the item whose index
            ' equals ResultsDest is checked; for example, ResultsDest 2 checks the third item.
            Dim tsmDests() As ToolStripMenuItem = {tsmResultsLocal, tsmResultsExplorer, tsmResultsFireFox, tsmResultsOpera, tsmResultsFlock, tsmResultsChrome}
            For idx As Integer = 0 To UBound(tsmDests)
                tsmDests(idx).Checked = (idx = ResultsDest)
            Next
            tsmBlockPopups.Checked = bBlockPops
            tsmStayOnTop.Checked = bTopmost
            tsmAutoFind.Checked = bAutoFind
            tsmCheckOnStartup.Checked = bAutoCheck
            Me.TopMost = bTopmost
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Find"

    ''' <summary>
    ''' Builds a new entry from the first pane's fields, with one WebResultPage per chosen site,
    ''' adds it to ResultsCache under its ToString and to tscTargets, and then shows it.
    ''' ResultsCache.Add throws for a key already present, and the Catch then ends the search before
    ''' the entry is listed.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            If CurrentProviders.Count = 0 Then
                MsgBox("No site is chosen: choose them under Options, Choose Sites...", MsgBoxStyle.Exclamation, "JobFinder")
                Exit Sub
            End If

            Dim rce As New ResultCacheEntry
            ' the stamp is kept to the second, so two searches within the same second get the same
            ' Added text.
            rce.Added = Format(Now, "yyyy-MM-dd HH:mm:ss")
            For Each cbo As ComboBox In CurrentSearchForm.Panes(1).Fields
                Dim sText As String = Trim(cbo.Text)
                ' each field's name, after its first three letters, must match a public field of
                ' ResultCacheEntry.
                EntryField(cbo).SetValue(rce, sText)
                ' only typed (DropDown) fields collect past words; DropDownList fields already
                ' list every choice.
                If cbo.DropDownStyle = ComboBoxStyle.DropDown And sText <> Nothing Then
                    'the words join the field's list once
                    If Not cbo.Items.Contains(sText) Then cbo.Items.Insert(0, sText)
                    cbo.SelectedIndex = cbo.Items.IndexOf(sText)
                End If
            Next
            For Each prv As Provider In CurrentProviders
                ' the pages are keyed by site name, in CurrentProviders order, and AddTab keeps
                ' that order for the tabs.
                rce.WebResultPages.Add(New WebResultPage(prv.Name, FillURL(prv.URL, rce)), prv.Name)
            Next

            ResultsCache.Add(rce, rce.ToString)
            tscTargets.Items.Add(rce)
            ' ShowResults sets CurrentEntry before SelectedItem changes, so
            ' tscTargets_SelectedIndexChanged sees the entry as already shown and does not reopen
            ' it in tabs, even when its pages went to an outside browser.
            ShowResults(rce, ResultsDest)
            tscTargets.SelectedItem = rce
            ' outside browsers report nothing back, so the progress panel is used only for tabs.
            If ResultsDest = BrowserTypes.BT_LOCAL Then
                pnlProgress.Visible = True
                pnlProgress.BringToFront()
                ShowProgress()
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the entry's member that a field fills: txtAllWords fills AllWords
    Private Function EntryField(ByVal cbo As ComboBox) As System.Reflection.FieldInfo
        ' Mid counts from 1, so it keeps the name from its fourth character: "txtAllWords" gives
        ' "AllWords". A name with no matching public field gives Nothing.
        Return GetType(ResultCacheEntry).GetField(Mid(cbo.Name, 4))
    End Function

    '//the site's URL template with each {Field} replaced by the entry's value
    Friend Function FillURL(ByVal sTemplate As String, ByVal rce As ResultCacheEntry) As String
        ' Only public String fields are filled. Nothing & "" gives "", so an unset field leaves
        ' empty text, and EscapeDataString turns a space into %20 and "&" into %26. For example,
        ' "q={AllWords}" with AllWords "C# & .NET" becomes "q=C%23%20%26%20.NET". A placeholder
        ' that names no String field stays as written.
        Try
            For Each fi As System.Reflection.FieldInfo In GetType(ResultCacheEntry).GetFields
                If fi.FieldType Is GetType(String) Then
                    sTemplate = Replace(sTemplate, "{" & fi.Name & "}", Uri.EscapeDataString(fi.GetValue(rce) & ""))
                End If
            Next
        Catch ex As Exception
            LogError(ex)
        End Try

        Return sTemplate
    End Function

    '//the pages in tabs, or handed to the outside browser
    Private Sub ShowResults(ByVal rce As ResultCacheEntry, ByVal Dest As BrowserTypes)
        Try
            ' CurrentEntry is set even for outside destinations, so that selecting this entry
            ' again does nothing.
            CurrentEntry = rce
            ' the old tabs and their browsers go in both cases, so an outside destination leaves
            ' the tab area empty.
            ClearTabs()
            If Dest <> BrowserTypes.BT_LOCAL Then
                For Each wrp As WebResultPage In rce.WebResultPages
                    LaunchBrowser(Dest, wrp.URL)
                Next
                Exit Sub
            End If

            For Each wrp As WebResultPage In rce.WebResultPages
                AddTab(wrp)
            Next
            ' the first site's tab is shown; the others stay hidden until they are clicked.
            If pnlTabsInner.Controls.Count > 0 Then ShowTab(pnlTabsInner.Controls(0))

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ClearTabs()
        Try
            ' ToArray takes a snapshot because disposing a Label removes it from
            ' pnlTabsInner.Controls, the collection being walked. The Tag is the tab's WebBrowser,
            ' which is removed from pnlBrowser and disposed together with its tab.
            For Each lblTab As Label In pnlTabsInner.Controls.OfType(Of Label).ToArray
                pnlBrowser.Controls.Remove(lblTab.Tag)
                lblTab.Tag.Dispose()
                lblTab.Dispose()
            Next
            ' lblCurrentTab is reset so that ShowTab does not touch a disposed label, and
            ' lstLoading is cleared because the disposed browsers will never complete.
            lblCurrentTab = Nothing
            lstLoading.Clear()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//a tab named by the site, and its page in a WebBrowser
    Private Sub AddTab(ByVal wrp As WebResultPage)
        Try
            Dim wb As New WebBrowser
            Dim lblTab As New Label

            ' every browser fills pnlBrowser, stacked on one another; only the shown tab's browser
            ' is Visible.
            wb.Dock = DockStyle.Fill
            wb.Visible = False
            wb.Tag = wrp
            AddHandler wb.DocumentCompleted, AddressOf wb_DocumentCompleted
            AddHandler wb.NewWindow, AddressOf wb_NewWindow
            pnlBrowser.Controls.Add(wb)

            lblTab.Text = wrp.Provider
            ' the width is the measured text plus 12 px of padding; the height is one less than
            ' the tab strip.
            lblTab.Size = New Size(TextRenderer.MeasureText(wrp.Provider, lblTab.Font).Width + 12, pnlTabsInner.Height - 1)
            lblTab.TextAlign = ContentAlignment.MiddleCenter
            lblTab.BorderStyle = BorderStyle.FixedSingle
            lblTab.BackColor = Color.Gainsboro
            lblTab.Tag = wb
            ' tabs go left to right with 2 px gaps, so a tab added after one whose Right is 80
            ' starts at 82; the first tab stays at Left 0.
            If pnlTabsInner.Controls.Count > 0 Then lblTab.Left = pnlTabsInner.Controls(pnlTabsInner.Controls.Count - 1).Right + 2
            AddHandler lblTab.Click, AddressOf lblTab_Click
            pnlTabsInner.Controls.Add(lblTab)

            ' the name is listed before Navigate, so the DocumentCompleted that removes it cannot
            ' arrive first.
            lstLoading.Add(wrp.Provider)
            wb.Navigate(wrp.URL)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub ShowTab(ByVal lblTab As Label)
        Try
            If Not lblCurrentTab Is Nothing Then
                lblCurrentTab.BackColor = Color.Gainsboro
                lblCurrentTab.Tag.Visible = False
            End If
            lblCurrentTab = lblTab
            lblTab.BackColor = Color.White
            lblTab.Tag.Visible = True
            ' the browsers all fill the same panel, so BringToFront puts this one above the rest.
            lblTab.Tag.BringToFront()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub lblTab_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowTab(sender)
    End Sub

    Private Function CurrentBrowser() As WebBrowser
        ' the result is Nothing whenever no tab is shown: before any tab search, after ClearTabs,
        ' or when results went to an outside browser.
        If lblCurrentTab Is Nothing Then Return Nothing
        Return lblCurrentTab.Tag
    End Function

    '//the page the current tab shows, else the one it was sent to
    Public Function CurrentURL() As String
        Dim wb As WebBrowser = CurrentBrowser()
        If wb Is Nothing Then Return Nothing
        ' Url follows the page after links are clicked; until the browser has an address, the
        ' result falls back to the URL the tab was sent to.
        If Not wb.Url Is Nothing Then Return wb.Url.ToString
        Return CType(wb.Tag, WebResultPage).URL
    End Function

    Private Sub wb_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        Try
            ' List.Remove drops one occurrence and ignores a name it does not hold, so extra
            ' DocumentCompleted events from a page's frames change nothing more.
            lstLoading.Remove(CType(sender.Tag, WebResultPage).Provider)
            ShowProgress()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub wb_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' while blocking is on, cancelling NewWindow keeps pages from opening pop-up windows.
        e.Cancel = bBlockPops
    End Sub

    '//the sites still loading; the panel hides when none is left
    Private Sub ShowProgress()
        ' the tooltip is rebuilt on each call, so it names only the pages still loading; this
        ' method only hides the panel, and btnSearch_Click shows it.
        ttProgress.SetToolTip(lblStatus, "Waiting: " & String.Join(", ", lstLoading.ToArray))
        If lstLoading.Count = 0 Then pnlProgress.Visible = False
    End Sub

    Private Sub btnStopSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopSearch.Click
        Try
            For Each wb As WebBrowser In pnlBrowser.Controls.OfType(Of WebBrowser)()
                wb.Stop()
            Next
            lstLoading.Clear()
            ShowProgress()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "Recent Searches"

    Private Sub tscTargets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscTargets.SelectedIndexChanged
        Try
            ' the entry already shown is skipped. Any other entry that is picked is always shown
            ' in tabs, whatever ResultsDest is set to.
            If Not tscTargets.SelectedItem Is Nothing And Not tscTargets.SelectedItem Is CurrentEntry Then
                ShowResults(tscTargets.SelectedItem, BrowserTypes.BT_LOCAL)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsbRefind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefind.Click
        Try
            Dim rce As ResultCacheEntry = tscTargets.SelectedItem
            If rce Is Nothing Then Exit Sub
            For Each cbo As ComboBox In CurrentSearchForm.Panes(1).Fields
                ' the fields are refilled from the entry, and btnSearch_Click then makes a new
                ' entry with a new Added stamp instead of reloading the old one, so both stay
                ' listed.
                cbo.Text = EntryField(cbo).GetValue(rce)
            Next
            btnSearch_Click(sender, e)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBack.Click
        Try
            If Not CurrentBrowser() Is Nothing Then CurrentBrowser.GoBack()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsbForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbForward.Click
        Try
            If Not CurrentBrowser() Is Nothing Then CurrentBrowser.GoForward()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the search leaves the list, the cache and the cache folder
    Private Sub RemoveResultEntry(ByVal rce As ResultCacheEntry)
        Try
            ' the entry's ToString is its cache key, and after FixFileName it is also its cache
            ' file's name.
            ResultsCache.Remove(rce.ToString)
            tscTargets.Items.Remove(rce)
            System.IO.File.Delete(sCachePath & FixFileName(rce.ToString) & ".xml")
            ' the tabs of a removed entry are cleared, so nothing stays on screen for an entry
            ' that is no longer listed.
            If rce Is CurrentEntry Then
                ClearTabs()
                CurrentEntry = Nothing
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmRemoveResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemoveResults.Click
        If Not tscTargets.SelectedItem Is Nothing Then RemoveResultEntry(tscTargets.SelectedItem)
    End Sub

    Private Sub tsmClearResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmClearResults.Click
        ' ToArray takes a snapshot because RemoveResultEntry removes items from tscTargets.Items
        ' during the loop.
        For Each rce As ResultCacheEntry In tscTargets.Items.Cast(Of ResultCacheEntry).ToArray
            RemoveResultEntry(rce)
        Next
    End Sub

    Private Sub tsmEditResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditResults.Click
        Try
            Dim sKept() As String = EditList(tscTargets.Items)
            If sKept Is Nothing Then Exit Sub
            For Each rce As ResultCacheEntry In tscTargets.Items.Cast(Of ResultCacheEntry).ToArray
                ' entries are matched by their exact text, so any entry whose line was deleted or
                ' changed is removed; new lines typed into the box create nothing.
                If Array.IndexOf(sKept, rce.ToString) < 0 Then RemoveResultEntry(rce)
            Next
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the list's entries in one text; Nothing when the user cancels
    Private Function EditList(ByVal Items As IList) As String()
        ' Each item's ToString is joined with the separator and offered in an InputBox. Cancel
        ' returns "", and so does an emptied box, so both give Nothing and change nothing. The
        ' pieces are trimmed and blanks are dropped: "a | b||" gives {"a", "b"}.
        Dim sAll As String = String.Join(EDIT_SEPARATOR, Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
        sAll = InputBox("The entries, each after a " & EDIT_SEPARATOR & ":", "Edit Entries", sAll)
        If sAll = Nothing Then Return Nothing
        Return Split(sAll, EDIT_SEPARATOR).Select(Function(s) Trim(s)).Where(Function(s) s <> Nothing).ToArray
    End Function

#End Region

#Region "Field Menu"

    Private Function MenuField() As ComboBox
        ' SourceControl is the control that opened cmsFields; TryCast gives Nothing when it is not
        ' a ComboBox, and each handler below checks for that first.
        Return TryCast(cmsFields.SourceControl, ComboBox)
    End Function

    Private Sub tsmRemoveField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemoveField.Click
        If MenuField() Is Nothing Then Exit Sub
        ' this removes the item equal to the shown text; if the text is not in the list, nothing
        ' is removed.
        MenuField.Items.Remove(MenuField.Text)
        MenuField.Text = ""
    End Sub

    Private Sub tsmClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmClearFields.Click
        If MenuField() Is Nothing Then Exit Sub
        MenuField.Items.Clear()
        MenuField.Text = ""
    End Sub

    Private Sub tsmEditFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditFields.Click
        Try
            Dim cbo As ComboBox = MenuField()
            If cbo Is Nothing Then Exit Sub
            Dim sKept() As String = EditList(cbo.Items)
            If sKept Is Nothing Then Exit Sub
            ' the list is replaced whole, so lines typed into the box become new choices and
            ' entries left out are dropped.
            cbo.Items.Clear()
            cbo.Items.AddRange(sKept)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

#Region "File Menu"

    Private Sub tsmSaveSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSaveSearch.Click
        Try
            Dim rce As ResultCacheEntry = tscTargets.SelectedItem
            If rce Is Nothing Then
                MsgBox("Choose a search under Recent Searches first.", MsgBoxStyle.Information, "JobFinder")
                Exit Sub
            End If
            Dim dlgSave As New SaveFileDialog
            dlgSave.Filter = "Searches (*.xml)|*.xml"
            dlgSave.FileName = FixFileName(rce.ToString) & ".xml"
            If dlgSave.ShowDialog(Me) = DialogResult.OK Then
                ' SaveResults gets the chosen folder, the file name without its extension, the
                ' entry's key and the entry itself.
                SaveResults(System.IO.Path.GetDirectoryName(dlgSave.FileName), System.IO.Path.GetFileNameWithoutExtension(dlgSave.FileName), rce.ToString, rce)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmOpenSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOpenSearch.Click
        Try
            Dim dlgOpen As New OpenFileDialog
            dlgOpen.Filter = "Searches (*.xml)|*.xml"
            If dlgOpen.ShowDialog(Me) = DialogResult.OK Then OpenSearch(dlgOpen.FileName)
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the saved search joins Recent Searches once and is shown
    Public Sub OpenSearch(ByVal FileName As String)
        ' looking up by the ToString key selects the instance that ResultsCache holds, and setting
        ' SelectedItem fires tscTargets_SelectedIndexChanged, which shows it in tabs.
        Dim rce As ResultCacheEntry = RestoreResultEntry(FileName)
        If Not rce Is Nothing Then tscTargets.SelectedItem = ResultsCache(rce.ToString)
    End Sub

    Private Sub tsmPrintCurrentTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrintCurrentTab.Click
        Try
            If Not CurrentBrowser() Is Nothing Then CurrentBrowser.ShowPrintDialog()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrintPreview.Click
        Try
            If Not CurrentBrowser() Is Nothing Then CurrentBrowser.ShowPrintPreviewDialog()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmPrintSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrintSelection.Click
        Try
            If CurrentBrowser() Is Nothing OrElse CurrentBrowser.Document Is Nothing Then Exit Sub
            ' the text to print is whatever the clipboard holds after the copy, which replaces the
            ' user's clipboard content; empty clipboard text stops here.
            CurrentBrowser.Document.ExecCommand("Copy", False, Nothing)
            sPrintText = Clipboard.GetText
            If sPrintText = Nothing Then Exit Sub
            dlgPrint.Document = pdPrint
            If dlgPrint.ShowDialog(Me) = DialogResult.OK Then pdPrint.Print()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub pdPrint_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdPrint.PrintPage
        ' DrawString wraps the text within the margin rectangle and clips anything below it;
        ' HasMorePages stays False, so only a single page prints.
        e.Graphics.DrawString(sPrintText, Me.Font, Brushes.Black, e.MarginBounds)
    End Sub

    Private Sub tsmSendLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSendLink.Click
        Try
            If CurrentBrowser() Is Nothing Then Exit Sub
            ' the subject is the tab's site name and the body is the current URL, each escaped so
            ' that spaces, "&" and "?" survive inside the mailto link.
            Dim sMailTo As String = "mailto:?subject=" & Uri.EscapeDataString(lblCurrentTab.Text) & "&body=" & Uri.EscapeDataString(CurrentURL)
            'Mono hands no address to the desktop's opener by itself
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", """" & sMailTo & """")
            Else
                Process.Start(sMailTo)
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAbout.Click
        With My.Application.Info
            MsgBox(.ProductName & " " & .Version.ToString & vbCrLf & vbCrLf & .Description, MsgBoxStyle.Information, "About JobFinder")
        End With
    End Sub

    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click, tsbExit.Click
        Me.Close()
    End Sub

    Private Sub tsbMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "Browsers"

    '//the outside browser's program for each destination
    Friend Function BrowserProgram(ByVal Browser As BrowserTypes) As String
        ' Choose counts from 1, so BT_IE (1) gives the first name and BT_OPERA (3) the third;
        ' BT_LOCAL (0) falls below the range and gives Nothing.
        Return Choose(Browser, "iexplore", "firefox", "opera", "flock", "chrome")
    End Function

    Private Sub LaunchBrowser(ByVal Browser As BrowserTypes, ByVal sURL As String)
        Try
            ' the URL is quoted so that it reaches the program as one argument even if it holds
            ' spaces.
            Process.Start(BrowserProgram(Browser), """" & sURL & """")
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tssToBrowser_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tssToBrowser.ButtonClick
        If Not CurrentURL() Is Nothing Then LaunchBrowser(DefaultBrowser, CurrentURL)
    End Sub

    '//the items stand in the order of BT_IE to BT_CHROME
    Private Sub tsmDefaultBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDefaultBrowseExplorer.Click, tsmDefaultBrowseFireFox.Click, tsmDefaultBrowseOpera.Click, tsmDefaultBrowseFlock.Click, tsmDefaultBrowseChrome.Click
        ' IndexOf counts from 0, so the first item gives 1 (BT_IE) and the third gives 3
        ' (BT_OPERA); the current page is then handed to that browser at once.
        DefaultBrowser = tssToBrowser.DropDownItems.IndexOf(sender) + 1
        tssToBrowser_ButtonClick(sender, e)
    End Sub

    Private Sub tsmResultsDest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmResultsLocal.Click, tsmResultsExplorer.Click, tsmResultsFireFox.Click, tsmResultsOpera.Click, tsmResultsFlock.Click, tsmResultsChrome.Click
        'the separator after Local is not a destination
        ResultsDest = Math.Max(tsmResults.DropDownItems.IndexOf(sender) - 1, 0)
        ShowOptions()
    End Sub

#End Region

#Region "Options"

    Private Sub tsmChooseSites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmChooseSites.Click
        Try
            My.Forms.frmChooseProviders.ShowDialog(Me)
            'Mono leaves the owner disabled when a dialog ends by hiding
            Me.Enabled = True
            ' the new choice affects only later searches; the pages already shown stay as they
            ' are.
            SetCurrentProviders()
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    Private Sub tsmBlockPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBlockPopups.Click
        ' each toggle flips its flag, and ShowOptions redraws the check marks and TopMost;
        ' SaveUserConfig keeps the flags at close.
        bBlockPops = Not bBlockPops
        ShowOptions()
    End Sub

    Private Sub tsmStayOnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmStayOnTop.Click
        bTopmost = Not bTopmost
        ShowOptions()
    End Sub

    Private Sub tsmAutoFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAutoFind.Click
        bAutoFind = Not bAutoFind
        ShowOptions()
    End Sub

    Private Sub tsmCheckOnStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCheckOnStartup.Click
        bAutoCheck = Not bAutoCheck
        ShowOptions()
    End Sub

    Private Sub tmrAutoStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoStart.Tick
        ' the timer is disabled first, so it runs only one search each time the program starts.
        tmrAutoStart.Enabled = False
        btnSearch_Click(sender, e)
    End Sub

    Private Sub tsmCheckNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCheckNow.Click
        CheckForUpdates(True)
    End Sub

    '//offers a newer program; says more only when asked
    Private Sub CheckForUpdates(ByVal bAlwaysAnswer As Boolean)
        Try
            ' The address comes from the "UpdateURL" app setting. The posted date is compared with
            ' the last write time of the program's own file, not with a version number. When
            ' called at startup with False, the check stays silent unless a newer program is
            ' found.
            Dim uiNew As UpdateInfo = GetUpdateInfo(System.Configuration.ConfigurationManager.AppSettings("UpdateURL"))
            If uiNew Is Nothing Then
                If bAlwaysAnswer Then MsgBox("The update information could not be reached.", MsgBoxStyle.Exclamation, "JobFinder")
            ElseIf IsNewer(uiNew, System.IO.File.GetLastWriteTime(GetType(frmJobFinder).Assembly.Location)) Then
                If MsgBox(uiNew.Program & " of " & uiNew.PostDate & " is available. Open its download page?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "JobFinder") = MsgBoxResult.Yes Then
                    LaunchBrowser(DefaultBrowser, uiNew.DownloadLink)
                End If
            ElseIf bAlwaysAnswer Then
                MsgBox("JobFinder is current.", MsgBoxStyle.Information, "JobFinder")
            End If
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//the update info at sURL; Nothing when it can't be read
    Friend Function GetUpdateInfo(ByVal sURL As String) As UpdateInfo
        Try
            Dim xsInfo As New System.Xml.Serialization.XmlSerializer(GetType(UpdateInfo))
            ' the whole reply is downloaded as text and then deserialized; any failure is logged
            ' and gives Nothing.
            Return xsInfo.Deserialize(New System.IO.StringReader(New System.Net.WebClient().DownloadString(sURL)))
        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    Friend Function IsNewer(ByVal uiNew As UpdateInfo, ByVal dtProgram As Date) As Boolean
        Try
            ' the invariant culture makes the same text parse on every locale; a date that cannot
            ' be parsed gives False, so no update is offered.
            Return Date.Parse(uiNew.PostDate, System.Globalization.CultureInfo.InvariantCulture) > dtProgram
        Catch ex As Exception
            LogError(ex)
        End Try

        Return False
    End Function

#End Region

#Region "Window"

    Private Sub pbTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbTop.MouseDown, pnlResizer.MouseDown
        ptDragStart = e.Location
    End Sub

    Private Sub pbTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbTop.MouseMove
        ' pbTop moves with the window, so after each move the pointer's offset inside it returns
        ' to ptDragStart; for example, pressed at (10,5) and moved to (14,7), the window moves by
        ' (4,2).
        If e.Button = MouseButtons.Left Then Me.Location += New Size(e.X - ptDragStart.X, e.Y - ptDragStart.Y)
    End Sub

    Private Sub pnlResizer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlResizer.MouseMove
        If e.Button = MouseButtons.Left Then
            ' the Resize handler moves pnlResizer back to the right edge, so it follows the
            ' corner; for example, a width of 800 with e.X 25 against a start of 10 gives 815,
            ' never less than MinimumSize.
            Me.Size = New Size(Math.Max(Me.Width + e.X - ptDragStart.X, Me.MinimumSize.Width), Math.Max(Me.Height + e.Y - ptDragStart.Y, Me.MinimumSize.Height))
        End If
    End Sub

    '//the panels are not docked: they follow the window's size
    Private Sub frmJobFinder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' the 21, 61 and 31 px offsets keep the panels against the window's right and bottom
            ' edges.
            pnlResultsMain.Size = New Size(Me.ClientSize.Width - 21, Me.ClientSize.Height - pnlTop.Height - pnlBottom.Height)
            pnlTopRight.Left = Me.ClientSize.Width - 61
            pnlResizer.Left = Me.ClientSize.Width - 31
            ' FormSize is recorded only while results show in tabs and the window is Normal, so
            ' minimized, maximized or outside-destination sizes never replace it.
            If ResultsDest = BrowserTypes.BT_LOCAL And Me.WindowState = FormWindowState.Normal Then FormSize = Me.Size
        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
