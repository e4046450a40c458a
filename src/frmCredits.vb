''' <summary>
''' Credits dialog. Three transparent labels sit over the background image, and clicking one opens a
''' page through ShellExecute with show command 1, a normal window.
''' </summary>
Public Class frmCredits

    '// ShellExecute
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    '// Form Load
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '// MdiParent
        Me.MdiParent = frmBackground

        '// Hide form
        Me.Visible = False

        '// Top left
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        ' Int drops the half pixel, for example a 1024 wide parent and this 553 wide form give
        ' (1024 - 553) / 2 = 235.5, so 235.
        Me.Top = (frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2))

        '// Show form
        Me.Visible = True

    End Sub

    '// Website
    Private Sub labWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labWS.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Open website
        ' Empty strings stand for the null arguments: Mono cannot pass Nothing through a Declare.
        Call ShellExecute(0, "", "www.examplegames.example", "", "", 1)

    End Sub

    '// Close form
    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Close form
        Me.Close()

    End Sub

    '// Twitter
    Private Sub labTwitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labTwitter.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Open website
        ' Empty strings stand for the null arguments: Mono cannot pass Nothing through a Declare.
        Call ShellExecute(0, "", "www.twitter.com/examplegames", "", "", 1)

    End Sub

    '// Facebook
    Private Sub labFacebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labFacebook.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Open website
        ' Empty strings stand for the null arguments: Mono cannot pass Nothing through a Declare.
        Call ShellExecute(0, "", "www.facebook.com/pages/Example-Games/100000000000000", "", "", 1)

    End Sub

End Class
