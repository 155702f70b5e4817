''' <summary>
''' Persists the job finder's state as files: the checked search providers in a text list, each
''' cached result set as its own XML file, and the user's settings and typed words in one XML file.
''' Result sets pass between ResultCacheEntry and a DataSet: ResultsDataSet builds a "Query" table
''' and a "Results" table, and ResultsObject reads them back. User settings are written by SaveMisc
''' as a one-column "Misc" table with one value per row, and LoadMisc reads them back by row
''' position, so both methods must add rows in the same order. LoadUserConfig stores the saved
''' target index in CacheTargetIndex, and RestoreCache uses it after filling tscTargets, so settings
''' must be loaded before the cache is restored. Failures inside any method are passed to LogError
''' and end that method without rethrowing.
''' </summary>
Module Data
    ''' <summary>
    ''' Index of the search target to select after the cache is restored; set by LoadMisc from Misc
    ''' row 16, and -1 means none was loaded.
    ''' </summary>
    Private CacheTargetIndex As Short = -1
    '//the typed fields whose words are kept in a table of their own name; txtAllWords uses "Finds"
    Private ReadOnly sWordFields() As String = {"txtNoneWords", "txtInTitle", "txtCity", "txtZip"}

    ''' <summary>
    ''' Writes the second column's text of each checked provider as one line of JF.pvd, replacing
    ''' any earlier file, so the file ends up with one line per checked item.
    ''' </summary>
    Public Sub SaveSearchProviders()
        Try
            Dim sPath As String = sAppPath & "JF.pvd"
            Dim PvdStream As New System.IO.StreamWriter(sPath)
            For Each li As ListViewItem In My.Forms.frmChooseProviders.lvwProviders.CheckedItems
                PvdStream.WriteLine(li.SubItems(1).Text)
            Next
            PvdStream.Close()
            PvdStream.Dispose()
            PvdStream = Nothing


        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the provider checks from JF.pvd; when the file is missing, the current checks are
    ''' left as they are.
    ''' </summary>
    Public Sub LoadSearchProviders()
        Try
            Dim sPath As String = sAppPath & "JF.pvd"
            ' Dir returns an empty string for a missing file, and VB compares Nothing equal to "",
            ' so this test means the file exists.
            If Dir(sPath) <> Nothing Then
                'clear all checked first
                For Each li As ListViewItem In My.Forms.frmChooseProviders.lvwProviders.CheckedItems
                    li.Checked = False
                Next
                Dim PvdStream As New System.IO.StreamReader(sPath)
                Dim sLine As String
                While Not PvdStream.EndOfStream
                    sLine = PvdStream.ReadLine
                    ' Lines shorter than two characters, such as blank lines, are skipped.
                    If Len(sLine) > 1 Then
                        'find the item and check it
                        For Each li As ListViewItem In My.Forms.frmChooseProviders.lvwProviders.Items
                            ' Matches on the same second column that SaveSearchProviders writes;
                            ' only the first item with that text is checked.
                            If li.SubItems(1).Text = sLine Then
                                li.Checked = True
                                Exit For
                            End If
                        Next
                    End If
                End While
                PvdStream.Close()
                PvdStream.Dispose()
                PvdStream = Nothing
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one result set to Path\Name.xml in the two-table layout from ResultsDataSet; Desc
    ''' does not affect the output.
    ''' </summary>
    Public Sub SaveResults(ByVal Path As String, _
                                     ByVal Name As String, _
                                     ByVal Desc As String, _
                                     ByVal Entry As ResultCacheEntry)

        Try
            Dim dsSave As DataSet = ResultsDataSet(Entry)
            dsSave.WriteXml(Path & "\" & Name & ".xml")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each cached result set to sCachePath, naming the file from the entry's text through
    ''' FixFileName.
    ''' </summary>
    Public Sub SaveCache()
        Try
            Dim dsSave As DataSet
            Dim rce As ResultCacheEntry
            Dim sResFile As String
            For Each rce In ResultsCache
                'for each item - make a dataset entry
                sResFile = FixFileName(rce.ToString) & ".xml"
                ' A file that already exists is not rewritten, so an entry that keeps the same
                ' text keeps its first saved contents.
                If Dir(sCachePath & sResFile) = Nothing Then
                    dsSave = ResultsDataSet(rce)
                    dsSave.WriteXml(sCachePath & sResFile)
                End If
            Next

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads a result-set XML file and converts it back into an entry; returns Nothing if reading
    ''' or conversion fails.
    ''' </summary>
    Public Function LoadResults(ByVal FileName As String) As ResultCacheEntry
        Dim dsLoad As New DataSet

        Try
            dsLoad.ReadXml(FileName)

            'add the item
            Return ResultsObject(dsLoad)


        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Loads every .xml file in sCachePath into the cache and the targets list, then selects a
    ''' target.
    ''' </summary>
    Public Sub RestoreCache()
        Try
            Dim dirCache As New System.IO.DirectoryInfo(sCachePath)
            Dim fiar As System.IO.FileInfo() = dirCache.GetFiles("*.xml")

            Dim fi As System.IO.FileInfo

            For Each fi In fiar
                RestoreResultEntry(fi.FullName)
            Next

            ' A saved index is used only if it is 0 or more and below the item count; for example,
            ' a saved 5 with 3 items falls back to item 0.
            If My.Forms.frmJobFinder.tscTargets.Items.Count > 0 Then
                'select the first item
                If CacheTargetIndex <> -1 And CacheTargetIndex < My.Forms.frmJobFinder.tscTargets.Items.Count Then
                    'restore the Search Target 
                    My.Forms.frmJobFinder.tscTargets.SelectedIndex = CacheTargetIndex
                Else
                    My.Forms.frmJobFinder.tscTargets.SelectedIndex = 0
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads one cached file and registers it unless an entry with the same text is already cached,
    ''' then returns the loaded entry.
    ''' </summary>
    Public Function RestoreResultEntry(ByVal FullName As String) As ResultCacheEntry
        Try
            Dim rce As ResultCacheEntry = LoadResults(FullName)

            'don't add to the cache twice
            If Not ResultsCache.Contains(rce.ToString) Then
                ' The entry's text is the cache key, so the duplicate test above and this key must
                ' agree.
                ResultsCache.Add(rce, rce.ToString)
                My.Forms.frmJobFinder.tscTargets.Items.Add(rce)
            End If

            Return rce

        Catch ex As Exception
            LogError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the saved form of an entry: a "Query" table with a single row of search fields, and a
    ''' "Results" table with one Provider and URL row per result page.
    ''' </summary>
    Public Function ResultsDataSet(ByVal Entry As ResultCacheEntry) As DataSet
        Dim dsResults As New DataSet
        Dim dt, dtResults As DataTable
        Dim wrp As Classes.WebResultPage

        Try
            'write query entry
            dt = MakeDataTable("Query", _
                    "Added", _
                    "AllWords", _
                    "NoneWords", _
                    "InTitle", _
                    "City", _
                    "State", _
                    "Zip", _
                    "JobType", _
                    "Radius", _
                    "Age")

            With Entry
                ' Values go in by position, so their order must match the column names passed to
                ' MakeDataTable above.
                dt.Rows.Add(.Added, _
                            .AllWords, _
                            .NoneWords, _
                            .InTitle, _
                            .City, _
                            .State, _
                            .Zip, _
                            .JobType, _
                            .Radius, _
                            .Age)
            End With
            dsResults.Tables.Add(dt)

            dtResults = MakeDataTable("Results", "Provider", "URL")

            For Each wrp In Entry.WebResultPages
                dtResults.Rows.Add(wrp.Provider, wrp.URL)
            Next

            dsResults.Tables.Add(dtResults)

            Return dsResults


        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Inverse of ResultsDataSet: reads the first Query row into a new entry and adds one result
    ''' page per Results row.
    ''' </summary>
    Public Function ResultsObject(ByVal Results As DataSet) As ResultCacheEntry
        Dim rce As ResultCacheEntry
        Dim drgeneric As DataRow
        Dim dt, dtResults As DataTable

        Try
            rce = New ResultCacheEntry
            'restore the query info
            dt = Results.Tables("Query")
            With rce
                ' ColValue gives Nothing for a missing column or a null cell, so files missing a
                ' field still load.
                .Added = ColValue(dt.Rows(0), "Added")
                .AllWords = ColValue(dt.Rows(0), "AllWords")
                .NoneWords = ColValue(dt.Rows(0), "NoneWords")
                .InTitle = ColValue(dt.Rows(0), "InTitle")
                .City = ColValue(dt.Rows(0), "City")
                .State = ColValue(dt.Rows(0), "State")
                .Zip = ColValue(dt.Rows(0), "Zip")
                .JobType = ColValue(dt.Rows(0), "JobType")
                .Radius = ColValue(dt.Rows(0), "Radius")
                .Age = ColValue(dt.Rows(0), "Age")
            End With

            dtResults = Results.Tables("Results")
            ' A file without a Results table yields an entry with no result pages.
            If Not dtResults Is Nothing Then
                For Each drgeneric In dtResults.Rows
                    ' Each page is added with its provider name as the key.
                    rce.WebResultPages.Add(New Classes.WebResultPage(ColValue(drgeneric, "Provider"), ColValue(drgeneric, "URL")), ColValue(drgeneric, "Provider"))
                Next
            End If

            Return rce

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function


#Region "User Config Data"

    ''' <summary>
    ''' Builds the UserData dataset, fills Misc and one word table per typed field, and writes it
    ''' all to UserData.XML.
    ''' </summary>
    Public Sub SaveUserConfig()
        'make a dataset then put all current info in the dataset
        Dim dsConfig As DataSet = MakeUserDataSet()
        Try
            ' Fills the Misc table with settings in the fixed row order that LoadMisc expects.
            SaveMisc(dsConfig)
            'the words in each typed field's list
            SaveCboWords(dsConfig.Tables("Finds"), FindControl("txtAllWords", My.Forms.frmJobFinder.pnlSearchForm))
            ' Each field in sWordFields gets a table named after the field; LoadUserConfig looks
            ' the tables up by the same names.
            For Each sField As String In sWordFields
                dsConfig.Tables.Add(MakeValueTable(sField))
                SaveCboWords(dsConfig.Tables(sField), FindControl(sField, My.Forms.frmJobFinder.pnlSearchForm))
            Next
            dsConfig.WriteXml(sAppPath & "UserData.XML")

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies each non-blank item of the combo box into the table's single column, one row per
    ''' word.
    ''' </summary>
    Private Sub SaveCboWords(ByVal dtWords As DataTable, ByVal cboSource As ComboBox)
        Try
            Dim sWord As String

            For Each sWord In cboSource.Items
                ' Trim turns whitespace-only items into "", which equals Nothing in VB, so these
                ' items are not saved.
                If Trim(sWord) <> Nothing Then
                    dtWords.Rows.Add(sWord)
                End If
            Next

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes up to 21 rows: browser, find location, nine field indexes, left, top, width, height,
    ''' auto find, target index, block popups, results destination, topmost and auto check.
    ''' </summary>
    Private Sub SaveMisc(ByRef dsConfig As DataSet)
        Dim dtMisc As DataTable = dsConfig.Tables("Misc")

        Try

            'which browser do we use
            Select Case DefaultBrowser
                ' Only DefaultBrowser values BT_IE to BT_CHROME write a row; any other value writes
                ' none and every later Misc row moves up one place.
                Case BrowserTypes.BT_IE
                    dtMisc.Rows.Add("E")
                Case BrowserTypes.BT_FIREFOX
                    dtMisc.Rows.Add("F")
                Case BrowserTypes.BT_OPERA
                    dtMisc.Rows.Add("O")
                Case BrowserTypes.BT_KONQ
                    dtMisc.Rows.Add("K")
                Case BrowserTypes.BT_CHROME
                    dtMisc.Rows.Add("C")
            End Select

            ' Stores the point as "X.Y"; for example, (120, 45) is saved as "120.45" and split
            ' back on the dot by LoadMisc.
            dtMisc.Rows.Add(ResultsFindLocation.X & "." & ResultsFindLocation.Y)

            ' Each call must add exactly one row; if the control cannot be found or read, the row
            ' is skipped and every later row moves up one place.
            SaveFieldIndex("txtAllWords", dtMisc)
            SaveFieldIndex("txtNoneWords", dtMisc)
            SaveFieldIndex("txtInTitle", dtMisc)
            SaveFieldIndex("txtCity", dtMisc)
            SaveFieldIndex("cboState", dtMisc)
            SaveFieldIndex("txtZip", dtMisc)
            SaveFieldIndex("cboJobType", dtMisc)
            SaveFieldIndex("cboRadius", dtMisc)
            SaveFieldIndex("cboAge", dtMisc)

            'form position
            dtMisc.Rows.Add(My.Forms.frmJobFinder.Left)
            ' Rows 11 and 12 hold the window's left and top.
            dtMisc.Rows.Add(My.Forms.frmJobFinder.Top)

            ' In local results mode the live window size is saved; otherwise the size held in
            ' FormSize is saved.
            If ResultsDest = BrowserTypes.BT_LOCAL Then
                'size
                dtMisc.Rows.Add(My.Forms.frmJobFinder.Width)
                dtMisc.Rows.Add(My.Forms.frmJobFinder.Height)
            Else
                dtMisc.Rows.Add(FormSize.Width)
                dtMisc.Rows.Add(FormSize.Height)
            End If

            'auto
            dtMisc.Rows.Add(TorF(bAutoFind))
            ' Row 16 keeps the selected search target, and LoadMisc reads it into
            ' CacheTargetIndex.
            dtMisc.Rows.Add(My.Forms.frmJobFinder.tscTargets.SelectedIndex)
            'block popups
            dtMisc.Rows.Add(TorF(bBlockPops))

            'where results go
            Select Case ResultsDest
                Case BrowserTypes.BT_LOCAL
                    dtMisc.Rows.Add("L")
                Case BrowserTypes.BT_IE
                    dtMisc.Rows.Add("E")
                Case BrowserTypes.BT_FIREFOX
                    dtMisc.Rows.Add("F")
                Case BrowserTypes.BT_OPERA
                    dtMisc.Rows.Add("O")
                Case BrowserTypes.BT_KONQ
                    dtMisc.Rows.Add("K")
                Case BrowserTypes.BT_CHROME
                    dtMisc.Rows.Add("C")
            End Select

            'topmost and auto check
            dtMisc.Rows.Add(TorF(bTopmost))
            ' The last row, row 20.
            dtMisc.Rows.Add(TorF(bAutoCheck))

        Catch ex As Exception
            LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the selected index of the named combo box as one Misc row; an unselected box writes -1.
    ''' </summary>
    Private Sub SaveFieldIndex(ByVal FieldName As String, ByVal dtMisc As DataTable)
        Try
            Dim cbo As ComboBox = FindControl(FieldName, My.Forms.frmJobFinder.pnlSearchForm)
            dtMisc.Rows.Add(cbo.SelectedIndex)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the typed words and then the Misc settings; if there is no UserData.XML, nothing
    ''' changes.
    ''' </summary>
    Public Sub LoadUserConfig()
        Dim dsConfig As New DataSet

        Try
            If Dir(sAppPath & "UserData.XML") = Nothing Then Exit Sub

            dsConfig.ReadXml(sAppPath & "UserData.XML")
            ' The words are added after any items already in the lists.
            LoadCboWords(dsConfig.Tables("Finds"), "txtAllWords")
            For Each sField As String In sWordFields
                LoadCboWords(dsConfig.Tables(sField), sField)
            Next
            ' Settings are applied after the word lists are filled, so the saved selected indexes
            ' can fall inside the restored items.
            LoadMisc(dsConfig)

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//puts the saved words back into a typed field's list
    Private Sub LoadCboWords(ByVal dtWords As DataTable, ByVal FieldName As String)
        Try
            'a file saved without the words has no such table
            If dtWords Is Nothing Then Exit Sub
            ' Each word is read from the "V" column made by MakeValueTable.
            Dim cbo As ComboBox = FindControl(FieldName, My.Forms.frmJobFinder.pnlSearchForm)
            For Each drWord As DataRow In dtWords.Rows
                cbo.Items.Add(ColValue(drWord, "V"))
            Next

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    '//reads the Misc rows in the order SaveMisc writes them
    Private Sub LoadMisc(ByVal dsConfig As DataSet)
        ' A missing Misc table makes every GetValue below return its default.
        Dim dtMisc As DataTable = dsConfig.Tables("Misc")
        Dim sXY() As String

        ' InStr gives the 1-based position of the saved letter in "LEFOKC", so subtracting one
        ' gives a 0-based value; for example, "F" gives 2, and a letter not in the string gives
        ' -1.
        Try
            'which browser do we use
            DefaultBrowser = InStr("LEFOKC", GetValue(dtMisc, 0, "E")) - 1

            sXY = Split(GetValue(dtMisc, 1, "0.0"), ".")
            ' Val reads each part as a number; a part that is not numeric becomes 0.
            ResultsFindLocation = New Point(Val(sXY(0)), Val(sXY(1)))

            ' Row numbers must match the order SaveMisc writes; row 2 is the first field index.
            RestoreFieldIndex("txtAllWords", GetValue(dtMisc, 2, -1))
            RestoreFieldIndex("txtNoneWords", GetValue(dtMisc, 3, -1))
            RestoreFieldIndex("txtInTitle", GetValue(dtMisc, 4, -1))
            RestoreFieldIndex("txtCity", GetValue(dtMisc, 5, -1))
            ' The state, job type, radius and age boxes use SetCboByIndex, which falls back to the
            ' first item when the index is too large.
            SetCboByIndex(FindControl("cboState", My.Forms.frmJobFinder.pnlSearchForm), GetValue(dtMisc, 6, -1))
            RestoreFieldIndex("txtZip", GetValue(dtMisc, 7, -1))
            SetCboByIndex(FindControl("cboJobType", My.Forms.frmJobFinder.pnlSearchForm), GetValue(dtMisc, 8, -1))
            SetCboByIndex(FindControl("cboRadius", My.Forms.frmJobFinder.pnlSearchForm), GetValue(dtMisc, 9, -1))
            SetCboByIndex(FindControl("cboAge", My.Forms.frmJobFinder.pnlSearchForm), GetValue(dtMisc, 10, -1))

            'form position and size
            With My.Forms.frmJobFinder
                ' When a row is absent, the window's current value is kept.
                .Location = New Point(GetValue(dtMisc, 11, .Left), GetValue(dtMisc, 12, .Top))
                FormSize = New Size(GetValue(dtMisc, 13, .Width), GetValue(dtMisc, 14, .Height))
                .Size = FormSize
            End With

            ' Only the exact value "T" counts as true; a missing row or any other text gives
            ' false.
            bAutoFind = (GetValue(dtMisc, 15) = "T")
            ' Read here but applied later, when RestoreCache fills the targets list.
            CacheTargetIndex = GetValue(dtMisc, 16, -1)
            bBlockPops = (GetValue(dtMisc, 17) = "T")
            ' Uses the same letter lookup as the browser row; for example, "L" gives 0.
            ResultsDest = InStr("LEFOKC", GetValue(dtMisc, 18, "L")) - 1
            bTopmost = (GetValue(dtMisc, 19) = "T")
            bAutoCheck = (GetValue(dtMisc, 20) = "T")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects Index in the named control only when it is a ComboBox with more than Index items; a
    ''' larger index leaves the selection unchanged, and -1 clears it.
    ''' </summary>
    Private Sub RestoreFieldIndex(ByVal FieldName As String, ByVal Index As Short)
        Try
            Dim cbo As ComboBox
            Dim ctrl As Control = FindControl(FieldName, My.Forms.frmJobFinder.pnlSearchForm)
            If Not ctrl Is Nothing AndAlso TypeOf (ctrl) Is ComboBox Then
                cbo = ctrl
                If cbo.Items.Count > Index Then
                    cbo.SelectedIndex = Index
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the "V" value of the given Misc row, or DefaultValue if the table is missing or has
    ''' too few rows.
    ''' </summary>
    Public Function GetValue(ByVal dtMisc As DataTable, _
                             ByVal Row As Short, _
                             Optional ByVal DefaultValue As String = Nothing) As String
        Try
            ' A row that exists but holds null returns Nothing, not DefaultValue, because ColValue
            ' is called without a default.
            If Not dtMisc Is Nothing AndAlso dtMisc.Rows.Count > Row Then
                Return ColValue(dtMisc.Rows(Row), "V")
            End If

            Return DefaultValue

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' The box is late-bound as Object, so any control with Items and SelectedIndex works.
    ''' </summary>
    Private Sub SetCboByIndex(ByVal cbo As Object, ByVal Index As Short)
        Try
            ' An empty list is left alone.
            If cbo.Items.Count > 0 Then
                ' An in-range index, including -1 which clears the selection, is used as given; a
                ' larger index selects item 0, so 7 with 5 items selects item 0.
                If cbo.Items.Count > Index Then
                    cbo.SelectedIndex = Index
                Else
                    cbo.SelectedIndex = 0
                End If
            End If

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the empty UserData dataset with Windows, Finds and Misc tables; the per-field word
    ''' tables are added later by SaveUserConfig.
    ''' </summary>
    Private Function MakeUserDataSet() As DataSet
        Dim ds As New DataSet("UserData")
        Try
            'window positions and sizes
            ds.Tables.Add(MakeDataTable("Windows", _
                                 "ID", _
                                 "X", _
                                 "Y", _
                                 "W", _
                                 "H", _
                                 "V"))

            'the finds
            ds.Tables.Add(MakeValueTable("Finds"))

            ' Misc holds one value per row in the "V" column, read back by position.
            ds.Tables.Add(MakeValueTable("Misc"))

            Return ds

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns an empty table with Item and Value columns.
    ''' </summary>
    Public Function MakeCustomSearchTable(ByVal TableName As String) As DataTable
        Try
            Return MakeDataTable(TableName, "Item", "Value")

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' A one-column table whose column is named "V"; GetValue and LoadCboWords read that name.
    ''' </summary>
    Private Function MakeValueTable(ByVal TableName As String) As DataTable
        Try
            Return MakeDataTable(TableName, "V")

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Adds one string-typed column per name in the order given, which is the order that positional
    ''' Rows.Add calls fill.
    ''' </summary>
    Private Function MakeDataTable(ByVal Name As String, ByVal ParamArray Columns() As String) As DataTable
        Dim dt As DataTable, idx As Short
        Try
            dt = New DataTable(Name)
            For idx = 0 To UBound(Columns)
                dt.Columns.Add(Columns(idx))
            Next
            Return dt

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads a column as a string, giving DefaultValue when the column is absent or the cell is
    ''' null.
    ''' </summary>
    Public Function ColValue(ByVal DataRow As DataRow, _
                              ByVal ColumnName As String, _
                              Optional ByVal DefaultValue As String = Nothing) As String
        Try
            ' Rows from older or partial files may lack a column, so its presence is tested before
            ' reading.
            If DataRow.Table.Columns.Contains(ColumnName) Then
                If Not DataRow.IsNull(ColumnName) Then
                    Return DataRow(ColumnName)
                End If
            End If

            Return DefaultValue

        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

#End Region

End Module
