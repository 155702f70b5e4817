Imports System.Windows.Forms

Module Classes

    Public Class WebResultPage
        Public Provider As String
        Public URL As String
        ''' <summary>
        ''' Leaves Provider and URL as Nothing.
        ''' </summary>
        Public Sub New()

        End Sub


        Public Sub New(ByVal Provider As String, ByVal URL As String)
            Me.Provider = Provider
            Me.URL = URL
        End Sub

    End Class

    '//A job site: its name and the URL template of its result page
    Public Class Provider
        Public Name As String
        Public URL As String

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    '//One search: its query and one result page per site, keyed by the site's name
    Public Class ResultCacheEntry
        Public Added As String
        Public AllWords As String
        Public NoneWords As String
        Public InTitle As String
        Public City As String
        Public State As String
        Public Zip As String
        Public JobType As String
        Public Radius As String
        Public Age As String
        Public WebResultPages As New Collection

        '//the cache key, and the text shown in Recent Searches
        Public Overrides Function ToString() As String
            Return Trim(AllWords & " " & InTitle & " " & City & " " & State & " " & Zip) & " (" & Added & ")"
        End Function
    End Class

    '//Finds the Provider object for a name
    Public Function FindCurrentProvider(ByVal ProviderName As String) As Provider
        Try
            If CurrentProviders.Contains(ProviderName) Then
                Return CType(CurrentProviders(ProviderName), Provider)
            End If
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
        ' Nothing means the name is absent or the lookup failed; callers must check before use.
        Return Nothing
    End Function

    '//Finds the Provider object for a name
    Public Function FindJobProvider(ByVal ProviderName As String) As Provider
        Try
            If JobProviders.Contains(ProviderName) Then
                Return CType(JobProviders(ProviderName), Provider)
            End If
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
        ' Same rule, but searches the full JobProviders list instead of the active set.
        Return Nothing
    End Function


End Module
