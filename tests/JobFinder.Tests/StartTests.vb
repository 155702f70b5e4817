Public Class StartTests

    <Fact>
    Sub StartBuildsTheFieldsAndSitesAndRestoresTheState()
        Dim frm As frmJobFinder = StartProgram()
        Assert.Equal(9, CurrentSearchForm.Panes(1).Fields.Count)
        Assert.True(JobProviders.Count >= 4)
        Assert.Equal(JobProviders.Count, CurrentProviders.Count)
        Field(frm, "cboState").SelectedItem = "OH"
        frm.Close()

        frm = StartProgram(False)
        Assert.Equal("OH", Field(frm, "cboState").Text)
        frm.Close()
    End Sub

End Class
