'//Settings, lists and helpers that the whole program shares
Module Globals

    Public Enum BrowserTypes
        BT_LOCAL = 0
        BT_IE
        BT_FIREFOX
        BT_OPERA
        BT_KONQ
        BT_CHROME
    End Enum

    Public sAppPath As String = My.Application.Info.DirectoryPath & "\"
    Public sCachePath As String = sAppPath & "Cache\"

    Public CurrentSearchForm As SearchForms.SearchForm
    '//every site of the search form, and the ones chosen, keyed by name
    Public JobProviders As New Collection
    Public CurrentProviders As New Collection
    '//the searches of Recent Searches, keyed by ResultCacheEntry.ToString
    Public ResultsCache As New Collection

    Public ResultsDest As BrowserTypes = BrowserTypes.BT_LOCAL
    Public DefaultBrowser As BrowserTypes = BrowserTypes.BT_IE
    Public ResultsFindLocation As Point
    '//the window's size while results show in it
    Public FormSize As Size
    Public bAutoFind As Boolean
    Public bBlockPops As Boolean
    Public bTopmost As Boolean
    Public bAutoCheck As Boolean

    Public Sub LogError(ByVal ex As Exception, Optional ByVal sModule As String = Nothing, Optional ByVal sProcedure As String = Nothing)
        Try
            My.Computer.FileSystem.WriteAllText(sAppPath & "Errors.log", Now & " " & sModule & " " & sProcedure & " " & ex.ToString & vbCrLf, True)
        Catch
        End Try
    End Sub

    Public Function FindControl(ByVal sName As String, ByVal ctlContainer As Control) As Control
        Try
            Dim ctlFound() As Control = ctlContainer.Controls.Find(sName, True)
            If ctlFound.Length > 0 Then Return ctlFound(0)
        Catch ex As Exception
            LogError(ex)
        End Try

        Return Nothing
    End Function

    '//replaces what a file name can't hold
    Public Function FixFileName(ByVal sName As String) As String
        For Each c As Char In "\/:*?""<>|"
            sName = Replace(sName, c, "_")
        Next
        Return sName
    End Function

    Public Function TorF(ByVal bValue As Boolean) As String
        Return IIf(bValue, "T", "F")
    End Function

End Module
