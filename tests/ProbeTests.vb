Public Class ProbeTests
    Private Shared Sub L(ByVal s As String)
        IO.File.AppendAllText("/tmp/probe/log2.txt", Date.Now.ToString("HH:mm:ss.fff") & " " & s & vbLf)
    End Sub
    Private Shared Sub Shot(ByVal name As String)
        For i = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Process.Start("import", "-window root /tmp/probe/" & name & ".png").WaitForExit()
    End Sub
    Private Shared Sub Try_(ByVal name As String, ByVal a As Action)
        L("-> " & name)
        Try
            a()
        Catch ex As Exception
            L("EXC " & name & ": " & ex.ToString())
        End Try
        If Errors.Count > 0 Then L("ERR " & name & ": " & String.Join(" || ", Errors.Select(Function(x) x.ToString())))
        Errors.Clear()
        If Messages.Count > 0 Then L("MSG " & name & ": " & String.Join("|", Messages))
        Messages.Clear()
    End Sub
    <Fact>
    Public Sub Probe()
        Dim t As New Threading.Thread(Sub()
                                          Threading.Thread.Sleep(150000)
                                          L("still running")
                                          Environment.Exit(3)
                                      End Sub)
        t.IsBackground = True : t.Start()
        PlayNewGame("probe")
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("new theme park", Sub() Click(Forms.frmBuild.imgNewTheme))
        Shot("10-newtheme")
        Try_("confirm theme park", Sub() Click(Forms.frmBuildThemePark.butConfirm))
        L("projects " & ProjectList.Count & " money " & CompanyList.Item(1).Money)
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("edit theme", Sub() Click(Forms.frmBuild.imgEditTheme))
        Shot("11-edittheme")
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("new water", Sub() Click(Forms.frmBuild.imgNewWater))
        Try_("confirm water", Sub() Click(Forms.frmBuildWaterPark.butConfirm))
        L("projects " & ProjectList.Count)
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("edit water", Sub() Click(Forms.frmBuild.imgEditWater))
        Shot("12-editwater")
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("new district", Sub() Click(Forms.frmBuild.imgNewDistrict))
        Try_("confirm district", Sub() Click(Forms.frmBuildDistrict.butConfirm))
        L("projects " & ProjectList.Count)
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("edit district", Sub() Click(Forms.frmBuild.imgEditDistrict))
        Shot("13-editdistrict")
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("new hotel", Sub() Click(Forms.frmBuild.imgNewHotel))
        Shot("14-hotel")
        Try_("build page", Sub() Click(Forms.frmTopBar.butBuild))
        Try_("expand", Sub() Click(Forms.frmBuild.imgExpand))
        Shot("15-expand")
        Try_("manage", Sub() Click(Forms.frmTopBar.butManage))
        Shot("16-manage")
        Try_("rnd", Sub() Click(Forms.frmTopBar.butRnD))
        Try_("reports", Sub() Click(Forms.frmTopBar.butReports))
        For i = 1 To 4
            Dim k = i
            Try_("report " & k, Sub() Forms.frmReports.cmbReport.SelectedIndex = k)
        Next
        Try_("score", Sub() Click(Forms.frmTopBar.butScore))
        Try_("options", Sub() Click(Forms.frmTopBar.butOptions))
        Try_("credits", Sub() Click(Forms.frmTopBar.picLogo))
        Try_("advance", Sub() Click(Forms.frmTopBar.butAdvance))
        Try_("advance", Sub() Click(Forms.frmTopBar.butAdvance))
        L("done")
    End Sub
End Class
