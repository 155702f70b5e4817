'//Forms share one program state: the tests run one at a time
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestHelpers

    '//starts the program as its application does; Clean leaves no user data, site choice or cache behind
    Function StartProgram(Optional ByVal Clean As Boolean = True) As frmJobFinder
        If Clean Then
            System.IO.File.Delete(sAppPath & "UserData.XML")
            System.IO.File.Delete(sAppPath & "JF.pvd")
            If System.IO.Directory.Exists(sCachePath) Then System.IO.Directory.Delete(sCachePath, True)
            ResultsDest = BrowserTypes.BT_LOCAL
            DefaultBrowser = BrowserTypes.BT_IE
            bAutoFind = False
            bBlockPops = False
            bTopmost = False
            bAutoCheck = False
        End If
        Dim frm As frmJobFinder = Global.JobFinder.My.MyProject.Forms.frmJobFinder
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Function Field(ByVal frm As frmJobFinder, ByVal sName As String) As ComboBox
        Return FindControl(sName, frm.pnlSearchForm)
    End Function

    '//answers the next modal dialog: fills its text box, when given, and presses the button named
    Sub AnswerDialog(ByVal sButton As String, Optional ByVal sText As String = Nothing)
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray
                                     If frm.Modal Then
                                         tmr.Stop()
                                         Dim ctls = frm.Controls.Find("", True).Concat(AllControls(frm)).ToArray
                                         If sText IsNot Nothing Then ctls.OfType(Of TextBox).First.Text = sText
                                         ctls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    Private Function AllControls(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Module
