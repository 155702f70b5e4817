'//Forms share one program state: the tests run one at a time
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestHelpers

    Public sDialogText As String

    '//starts the program as its application does; Clean leaves no user data, site choice or cache behind
    Function StartProgram(Optional ByVal Clean As Boolean = True) As frmJobFinder
        Global.JobFinder.My.MyProject.Forms.frmJobFinder = Nothing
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

    '//closes the program as its user does and starts it again
    Function Restart(ByVal frm As frmJobFinder) As frmJobFinder
        frm.Close()
        Return StartProgram(False)
    End Function

    Function Chooser() As frmChooseProviders
        Return Global.JobFinder.My.MyProject.Forms.frmChooseProviders
    End Function

    Function Field(ByVal frm As frmJobFinder, ByVal sName As String) As ComboBox
        Return FindControl(sName, frm.pnlSearchForm)
    End Function

    '//a search for the words in Columbus, OH
    Function Find(ByVal frm As frmJobFinder, ByVal sWords As String) As ResultCacheEntry
        Field(frm, "txtAllWords").Text = sWords
        Field(frm, "txtCity").Text = "Columbus"
        Field(frm, "cboState").SelectedItem = "OH"
        frm.btnSearch.PerformClick()
        Return frm.tscTargets.SelectedItem
    End Function

    Function TabNames(ByVal frm As frmJobFinder) As String()
        Return frm.pnlTabsInner.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray
    End Function

    '//runs Act on the next modal dialog once it shows
    Sub OnDialog(ByVal Act As Action(Of Form))
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 Dim frmModal As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                 If frmModal Is Nothing Then Exit Sub
                                 tmr.Stop()
                                 Act(frmModal)
                             End Sub
        tmr.Start()
    End Sub

    '//answers the next dialog: keeps its message, fills its text box when given, presses the button named
    Sub AnswerDialog(ByVal sButton As String, Optional ByVal sText As String = Nothing)
        sDialogText = Nothing
        OnDialog(Sub(frm)
                     Dim ctls() As Control = AllControls(frm).ToArray
                     sDialogText = frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(frm)
                     If sText IsNot Nothing Then ctls.OfType(Of TextBox).First.Text = sText
                     ctls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = sButton).PerformClick()
                 End Sub)
    End Sub

    Function AllControls(ByVal ctl As Control) As IEnumerable(Of Control)
        Return ctl.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    '//a folder first on PATH whose programs write what they are handed to Handed.txt
    Function RecordPrograms(ByVal ParamArray sNames() As String) As String
        Dim sDir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, "JobFinder.Tests.bin")
        System.IO.Directory.CreateDirectory(sDir)
        System.IO.File.Delete(sDir & "/Handed.txt")
        For Each sName As String In sNames
            System.IO.File.WriteAllText(sDir & "/" & sName, "#!/bin/sh" & vbLf & "echo ""$(basename $0) $*"" >> """ & sDir & "/Handed.txt""" & vbLf)
            Process.Start("chmod", "+x " & sDir & "/" & sName).WaitForExit()
        Next
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(sDir) Then
            Environment.SetEnvironmentVariable("PATH", sDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Return sDir & "/Handed.txt"
    End Function

    '//what the recorded programs were handed, once they have run
    Function Handed(ByVal sFile As String, ByVal iLines As Integer) As String()
        For idx As Integer = 1 To 50
            If System.IO.File.Exists(sFile) AndAlso System.IO.File.ReadAllLines(sFile).Length >= iLines Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(System.IO.File.Exists(sFile), System.IO.File.ReadAllLines(sFile), New String() {})
    End Function

    '//presses the mouse on a control, moves it by dx, dy and lets go
    Sub Drag(ByVal ctl As Control, ByVal dx As Integer, ByVal dy As Integer)
        Dim miMouse As Reflection.MethodInfo
        For Each sEvent As String In {"OnMouseDown", "OnMouseMove"}
            miMouse = GetType(Control).GetMethod(sEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            miMouse.Invoke(ctl, {New MouseEventArgs(MouseButtons.Left, 1, 5 + If(sEvent = "OnMouseMove", dx, 0), 5 + If(sEvent = "OnMouseMove", dy, 0), 0)})
        Next
    End Sub

End Module
