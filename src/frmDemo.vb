''' <summary>
''' Demo dialog. Return only closes it, and Webstore opens the store page through ShellExecute with
''' show command 1, a normal window.
''' </summary>
Public Class frmDemo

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
        ' For example a 768 high parent and this 341 high form give (768 - 341) / 2 = 213.5, so
        ' 213.
        Me.Top = (frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2))

        '// Show form
        Me.Visible = True

    End Sub

    '// Return
    Private Sub butReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReturn.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Close form
        Me.Close()

    End Sub

    '// Webstore
    Private Sub butWebstore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butWebstore.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Open the webstore
        ' Empty strings stand for the null arguments: Mono cannot pass Nothing through a Declare.
        Call ShellExecute(0, "", "http://store.eSellerate.net/s.aspx?s=YOUR_STORE_ID", "", "", 1)

    End Sub

End Class
