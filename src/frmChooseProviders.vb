' Shows the providers of CurrentSearchForm.Panes(1) as a checked list and lets the user change
' which ones are ticked. Init must be called to fill the list, and every provider starts checked.
' The All On, All Off and Reverse buttons all go through SetAll. Done calls
' Data.SaveSearchProviders and then hides the form. Each handler catches its own exceptions and
' passes them to LogError.
Option Explicit On

Public Class frmChooseProviders

#Region "Public Methods"

    ''' <summary>
    ''' Tells SetAll what to do to each check box: SM_ALL checks it, SM_NONE unchecks it, and
    ''' SM_REVERSE flips its own state, so on, off becomes off, on.
    ''' </summary>
    Private Enum SetModes
        SM_ALL = 0
        SM_NONE
        SM_REVERSE
    End Enum

    ''' <summary>
    ''' Clears the list before refilling it, so calling this again does not duplicate rows.
    ''' </summary>
    Public Sub Init()
        Try
            lvwProviders.Items.Clear()

            Dim lvi As ListViewItem

            For Each URL As SearchForms.URLEntry In CurrentSearchForm.Panes(1).URLs
                ' The first column is left blank and the name goes in subitem 1, which is the
                ' layout ProviderChecked searches.
                lvi = lvwProviders.Items.Add("")
                lvi.SubItems.Add(URL.Name)
                lvi.Checked = True
            Next

            ' Selecting the first row is skipped when the list is empty, because Items(0) would
            ' throw.
            If lvwProviders.Items.Count > 0 Then
                lvwProviders.Items(0).Selected = True
            End If

        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmChooseProviders_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' The panel is neither docked nor anchored, so it is sized by hand: as wide as the client
            ' area less its left margin on both sides, and from the outer height; a form 300 high
            ' gives a panel 222 high.
            pnlProviders.Size = New Size(Me.ClientSize.Width - 2 * pnlProviders.Left, Me.Height - 78)
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub frmChooseProviders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'the panel scaled to the font after the first Resize
        frmChooseProviders_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the check state of the first row whose name matches, so the first of any duplicate
    ''' names wins. An unknown name, or an exception, gives False.
    ''' </summary>
    Private Function ProviderChecked(ByVal ProviderName As String) As Object

        Try
            Dim lvi As ListViewItem

            For Each lvi In lvwProviders.Items
                If lvi.SubItems(1).Text = ProviderName Then
                    Return lvi.Checked
                End If
            Next

        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try

        Return False

    End Function

    Private Sub btnAllOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllOn.Click
        Try
            SetAll(SetModes.SM_ALL)
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub btnAllOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllOff.Click
        Try
            SetAll(SetModes.SM_NONE)
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        Try
            SetAll(SetModes.SM_REVERSE)
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

    Private Sub SetAll(ByVal Mode As SetModes)

        Try

            For Each lvi As ListViewItem In lvwProviders.Items
                Select Case Mode
                    Case SetModes.SM_ALL
                        lvi.Checked = True
                    Case SetModes.SM_NONE
                        lvi.Checked = False
                    Case SetModes.SM_REVERSE
                        lvi.Checked = Not lvi.Checked
                End Select
            Next
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Saving happens before hiding, and if the save throws, the form stays visible. Hide keeps the
    ''' instance and its checks for the next time the form is shown.
    ''' </summary>
    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Try
            Call Data.SaveSearchProviders()
            Me.Hide()
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub

#End Region

End Class
