'//The search form: its panes, each with its fields and job sites, read from SearchForm.xml
Module SearchForms

    '//a job site of a pane; its URL names the fields it fills, as {AllWords}
    Public Class URLEntry
        Inherits Provider
    End Class

    Public Class SearchPane
        '//the field ComboBoxes and the URLEntry sites, keyed by name
        Public Fields As New Collection
        Public URLs As New Collection
    End Class

    Public Class SearchForm
        Public Panes As New Collection

        '//reads the panes and builds their fields on pnlTarget
        Public Sub New(ByVal FileName As String, ByVal pnlTarget As Panel)
            Dim dsForm As New DataSet
            Dim spPane As SearchPane
            Dim cbo As ComboBox

            Try
                dsForm.ReadXml(FileName)
                For Each drPane As DataRow In dsForm.Tables("Pane").Rows
                    spPane = New SearchPane
                    For Each drField As DataRow In drPane.GetChildRows("Pane_Field")
                        cbo = MakeField(drField, spPane.Fields.Count, pnlTarget)
                        spPane.Fields.Add(cbo, cbo.Name)
                    Next
                    For Each drSite As DataRow In drPane.GetChildRows("Pane_Site")
                        spPane.URLs.Add(New URLEntry With {.Name = ColValue(drSite, "Name"), .URL = ColValue(drSite, "URL")}, ColValue(drSite, "Name"))
                    Next
                    Panes.Add(spPane)
                Next

            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        '//a label and its ComboBox, three to a row; txt fields take typed words
        Private Function MakeField(ByVal drField As DataRow, ByVal Index As Integer, ByVal pnlTarget As Panel) As ComboBox
            Dim lbl As New Label
            Dim cbo As New ComboBox
            Dim sList As String = ColValue(drField, "List")

            lbl.Text = ColValue(drField, "Label")
            lbl.Location = New Point(12 + (Index Mod 3) * 205, 8 + (Index \ 3) * 50)
            lbl.AutoSize = True
            cbo.Name = ColValue(drField, "Name")
            cbo.Location = New Point(lbl.Left, lbl.Top + 18)
            cbo.Width = 190
            cbo.TabIndex = Index
            If Not cbo.Name.StartsWith("txt") Then cbo.DropDownStyle = ComboBoxStyle.DropDownList
            If sList <> Nothing Then cbo.Items.AddRange(Split(sList, "|"))
            pnlTarget.Controls.Add(lbl)
            pnlTarget.Controls.Add(cbo)
            Return cbo
        End Function
    End Class

End Module
