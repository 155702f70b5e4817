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
