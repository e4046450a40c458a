' Game-master settings screen. It shows the turn speed, master password, land cost, visitor limit
' and FTP details held in GameFile, writes them back on Save, and downloads theme files. On load
' it becomes an MDI child that fills frmBackground, fills its controls through UpdateGM, and sets
' its size. Only after that does it let the resize handler run, through xLoaded.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Public Class frmGameMaster
    ''' <summary>
    ''' False during Load, so Resize events raised by setting Dock do nothing until the first sizing
    ''' is done.
    ''' </summary>
    Private xLoaded As Boolean


    Private Sub frmGameMaster_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Turn off resize events until after opening
        xLoaded = False

        'Set bg to frmBackground
        Me.MdiParent = frmBackground

        'Expand to full screen
        Me.Dock = DockStyle.Fill

        'Update this screen
        UpdateGM()

        'Set screen size
        UpdateGMSize()

        'Turn on resize events
        xLoaded = True

    End Sub

    Private Sub frmGameMaster_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If xLoaded Then UpdateGMSize()
    End Sub
    Private Sub UpdateGMSize()

        ' This runs only while the form sits at the top, so later resizes don't push it down
        ' again. For example, height 700 at top 0 becomes top 107 with height 593, and the bottom
        ' edge stays where it was.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        imgHeader.Width = Me.Width

    End Sub

    Public Sub UpdateGM()
        cmbGameSpeed.Items.Clear()
        cmbGameSpeed.Items.Add("1 Week")
        cmbGameSpeed.Items.Add("2 Weeks")
        cmbGameSpeed.Items.Add("3 Weeks")
        cmbGameSpeed.Items.Add("1 Quarter")
        cmbGameSpeed.Items.Add("1 Year")
        With GameFile
            ' Turn speed is stored in weeks. Values 1 to 3 map to indexes 0 to 2, 13 maps to "1
            ' Quarter", and anything larger maps to "1 Year". butSave reverses this mapping.
            If .TurnSpeed < 13 Then
                cmbGameSpeed.SelectedIndex = .TurnSpeed - 1
            ElseIf .TurnSpeed = 13 Then
                cmbGameSpeed.SelectedIndex = 3
            Else
                cmbGameSpeed.SelectedIndex = 4
            End If

            txtPassword.Text = .GetMasterPassword
            txtLandCost.Text = .LandCost
            txtMaxVisitors.Text = .MaxVisitors
            txtFTPPassword.Text = .GetFTPPassword
            txtFTPSite.Text = .GetFTPSite
            txtFTPUser.Text = .GetFTPUser
        End With
    End Sub

    Private Sub butSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butSave.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        With GameFile
            'Game speed
            If cmbGameSpeed.SelectedIndex < 3 Then
                .TurnSpeed = cmbGameSpeed.SelectedIndex + 1
            ElseIf cmbGameSpeed.SelectedIndex = 3 Then
                .TurnSpeed = 13
            Else
                .TurnSpeed = 52
            End If
            .SetMasterPassword(txtPassword.Text)
            ' Val keeps only the leading number, so "250abc" becomes 250 and text with no leading
            ' number becomes 0.
            .LandCost = Val(txtLandCost.Text)
            .MaxVisitors = Val(txtMaxVisitors.Text)
            .SetFTPPassword(txtFTPPassword.Text)
            .SetFTPSite(txtFTPSite.Text)
            .SetFTPUser(txtFTPUser.Text)

            MsgBox("Changes Saved!")
        End With

    End Sub
    Private Sub butUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butUpdate.Click

    End Sub

    Private Sub butDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butDownload.Click
        Dim A As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' "none" means no FTP site is set. In that case nothing is downloaded, but the completion
        ' message still appears.
        If GameFile.GetFTPSite <> "none" Then
            'Download the themes
            For A = 1 To 5
                ' This fetches Co1.tem through Co5.tem.
                DownloadFiles("Co" & A & ".tem")
            Next A
        End If

        MsgBox("Downloads Complete!")
    End Sub
End Class
