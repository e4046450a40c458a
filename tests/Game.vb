Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the game as its player does: the program is started once, as its start starts it, and
''' its controls are clicked through their own handlers. Message boxes are answered and recorded.
''' </summary>
Friend Module Game

    Friend ReadOnly Forms As Park_Wars.My.MyProject.MyForms = Park_Wars.My.MyProject.Forms
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>Exceptions that the forms' message loop caught, as in a form's Load.</summary>
    Friend ReadOnly Errors As New List(Of Exception)
    Private WithEvents Answerer As New Timer With {.Interval = 100}
    Private Started As Boolean
    ''' <summary>The player's stored serial before the run ("unset" where there was none).</summary>
    Friend SerialBefore As String
    ''' <summary>Whether the splash showed the licence panel after its check at the start.</summary>
    Friend LicencePanelShown As Boolean

    Friend ReadOnly Property Folder As String
        Get
            Return IO.Path.GetDirectoryName(GetType(frmBackground).Assembly.Location)
        End Get
    End Property

    ''' <summary>The program's start: the background form shows the splash, whose licence check fails.</summary>
    Friend Sub StartProgram()
        If Started Then Exit Sub
        Started = True
        Environment.CurrentDirectory = Folder
        Dim before As String(,) = GetAllSettings("Park Wars", "1")
        SerialBefore = GetSetting("Park Wars", 1, "SerialNumber", "unset")
        SaveSetting("Park Wars", 1, "SerialNumber", "PW-TEST-0000")
        Answerer.Start()
        AddHandler Application.ThreadException, Sub(sender, e) Errors.Add(e.Exception)
        Forms.frmBackground.Show()
        Pump(Function() Forms.frmSplash.fraLicense.Visible, 20)
        LicencePanelShown = Forms.frmSplash.fraLicense.Visible
        ' Only that check reads the stored serial: the player's settings are put back as they were.
        DeleteSetting("Park Wars")
        If before Is Nothing Then Exit Sub
        For i As Integer = 0 To before.GetUpperBound(0)
            SaveSetting("Park Wars", "1", before(i, 0), before(i, 1))
        Next
    End Sub

    ''' <summary>Behind the licence check, as any unlicensed player: the demo's main menu.</summary>
    Friend Sub StartDemo()
        StartProgram()
        If Not Forms.frmMainMenu.Visible Then Click(Forms.frmSplash.butDemo)
    End Sub

    ''' <summary>A new game made through the main menu's Create (the bar's New in a game) and the two setup screens.</summary>
    Friend Sub NewGame(ByVal saveName As String, ByVal mode As CheckBox, Optional ByVal humans As Integer = 1, Optional ByVal companies As Action = Nothing)
        StartDemo()
        If Forms.frmTopBar.butCreate.Enabled Then
            Click(Forms.frmTopBar.butCreate)
            Click(Forms.frmCreateNew.butContinue)
        Else
            If Not Forms.frmMainMenu.Visible Then Forms.frmMainMenu.Show()
            MouseUp(Forms.frmMainMenu.butCreateNew)
        End If
        Forms.frmCreate.txtSaveName.Text = saveName
        Forms.frmCreate.txtGameYear.Text = "2026"
        mode.Checked = True
        Click(Forms.frmCreate.butNext)
        For slot As Integer = 2 To humans
            ' Expert is the AI's level first; the slot then goes human at that level.
            CType(Forms.frmCreate2.Controls.Find("cmbLevel" & slot, True)(0), ComboBox).SelectedIndex = 0
            CType(Forms.frmCreate2.Controls.Find("cmbPlayer" & slot, True)(0), ComboBox).SelectedIndex = 0
            CType(Forms.frmCreate2.Controls.Find("txtCompany" & slot, True)(0), TextBox).Text = "Player " & slot
        Next
        If companies IsNot Nothing Then companies()
        Click(Forms.frmCreate2.butNext)
    End Sub

    ''' <summary>A new game whose first human company the player then chooses.</summary>
    Friend Sub PlayNewGame(ByVal saveName As String)
        NewGame(saveName, Forms.frmCreate.chkSolo)
        Click(Forms.frmLoadGame.butContinue)
    End Sub

    Friend Sub Pump(ByVal done As Func(Of Boolean), ByVal seconds As Double)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until done() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Friend Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Friend Sub MouseUp(ByVal control As Control)
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
        Application.DoEvents()
    End Sub

    ''' <summary>Answers each message box the game shows, keeping its text.</summary>
    Private Sub Answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Answerer.Tick
        For Each open As Form In Application.OpenForms
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(open)))
                open.DialogResult = DialogResult.Yes
                Exit For
            End If
        Next
    End Sub

End Module
