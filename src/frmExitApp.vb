''' <summary>
''' Dialog confirming that the user wants to leave the application. On load it centres itself inside
''' the background MDI parent. Cancel just closes it, and Exit discards the in-memory game data,
''' deletes the working and .pyr files in the saves folder, then calls ExitApp.
''' </summary>
Public Class frmExitApp

    Private Sub frmExitApp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.MdiParent = frmBackground
        Me.Visible = False
        ' The form is hidden while it moves. Int truncates half the gap, so a parent 801 wide and
        ' a form 300 wide give an offset of 250.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Config = Nothing
        AttractionList = Nothing
        CompanyList = Nothing
        ProjectList = Nothing
        TransactionList = Nothing

        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & "working.pwf") Then

            'Delete the last exit game backup file

            Kill(My.Application.Info.DirectoryPath & "\saves\" & "working.pwf")

        End If

        If fileExists(My.Application.Info.DirectoryPath & "\saves\*.pyr") Then

            ' Kill accepts the wildcard, so one call removes every .pyr file in the saves folder.
            Kill(My.Application.Info.DirectoryPath & "\saves\*.pyr")

        End If

        bCanQuit = False

        ExitApp()
    End Sub
End Class
