''' <summary>
''' Backdrop form for Park Wars: on load it seeds Rnd, covers the primary screen's working area and
''' shows the splash form; on close it asks to confirm, then clears the shared game lists and
''' deletes the temporary save files; on resize it recenters itself unless maximized or minimized.
''' </summary>
Public Class frmBackground

    Private Sub frmBackground_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim answer As New DialogResult
        answer = MessageBox.Show("Are you sure want to exit Park Wars?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Any answer but Yes sets e.Cancel so the form stays open.
        If answer = DialogResult.Yes Then

            Config = Nothing
            AttractionList = Nothing
            CompanyList = Nothing
            ProjectList = Nothing
            TransactionList = Nothing

            If modGlobal.fileExists(My.Application.Info.DirectoryPath & "\saves\working.pwf") Then _
                Kill(My.Application.Info.DirectoryPath & "\saves\working.pwf")
            ' Kill accepts a wildcard, so every .pyr file in the saves folder is removed.
            If modGlobal.fileExists(My.Application.Info.DirectoryPath & "\saves\*.pyr") Then _
                Kill(My.Application.Info.DirectoryPath & "\saves\*.pyr")

            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub frmBackground_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Seeds Rnd from the system timer so each run gives a different sequence.
        Randomize()
        ' Mono does not maximize a fixed-border window: fill the working area as Maximized means.
        Me.Bounds = Screen.PrimaryScreen.WorkingArea
        frmSplash.Show()

    End Sub

    Private Sub form_resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Not Me.WindowState = FormWindowState.Maximized And
            Not Me.WindowState = FormWindowState.Minimized Then
            ' For example, a 1280-pixel working width and an 800-pixel form give Left = 240.
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
        End If
    End Sub

End Class
