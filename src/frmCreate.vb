''' <summary>
''' Sets up a new game. Load moves the two buttons onto the header image and the inputs onto the
''' body image without shifting them on screen, then lays the form out; after that each resize lays
''' it out again. The two groups of check boxes act as radio groups: each handler sets its whole
''' group and switches the password box, and the ignore flag stops the handlers from running again
''' because of each other. Next shows frmCreate2 under the same background form, and Cancel closes
''' this one.
''' </summary>
Public Class frmCreate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False until Load has done its first layout, so the Resize events raised while Load
    ''' docks the form are skipped.
    ''' </summary>
    Private loaded As Boolean
    ''' <summary>
    ''' Set while a handler changes its group, so the CheckedChanged events raised by those changes
    ''' return at once instead of setting the group again.
    ''' </summary>
    Private ignore As Boolean

    Public Sub New()
        InitializeComponent()
        ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
        Me.MdiParent = frmBackground
    End Sub

    Private Sub frmCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loaded = False

        ' Going through screen coordinates keeps the control where it sat on the form after it
        ' becomes a child of the image; each control below is moved the same way.
        butNext.Location = imgHeader.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgHeader

        butCancel.Location = imgHeader.PointToClient(Me.PointToScreen(butCancel.Location))
        butCancel.Parent = imgHeader

        txtSaveName.Location = imgBody.PointToClient(Me.PointToScreen(txtSaveName.Location))
        txtSaveName.Parent = imgBody

        txtGameYear.Location = imgBody.PointToClient(Me.PointToScreen(txtGameYear.Location))
        txtGameYear.Parent = imgBody

        chkSolo.Location = imgBody.PointToClient(Me.PointToScreen(chkSolo.Location))
        chkSolo.Parent = imgBody

        chkMPHot.Location = imgBody.PointToClient(Me.PointToScreen(chkMPHot.Location))
        chkMPHot.Parent = imgBody

        chkMPReg.Location = imgBody.PointToClient(Me.PointToScreen(chkMPReg.Location))
        chkMPReg.Parent = imgBody

        txtPassword.Location = imgBody.PointToClient(Me.PointToScreen(txtPassword.Location))
        txtPassword.Parent = imgBody

        chkPoints.Location = imgBody.PointToClient(Me.PointToScreen(chkPoints.Location))
        chkPoints.Parent = imgBody

        chkTime.Location = imgBody.PointToClient(Me.PointToScreen(chkTime.Location))
        chkTime.Parent = imgBody

        chkDominate.Location = imgBody.PointToClient(Me.PointToScreen(chkDominate.Location))
        chkDominate.Parent = imgBody

        MdiParent = frmBackground
        Me.Dock = System.Windows.Forms.DockStyle.Fill
        ignore = False

        ' Layout is done here directly because the Resize handler does nothing until loaded is
        ' True.
        resize()
        loaded = True
    End Sub

    Private Sub frmCreate_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If loaded Then
            resize()
        End If
    End Sub

    Private Sub resize()
        imgHeader.Width = Me.Width

        ' Centres the body horizontally, and Int drops the fraction: a width of 1025 and a body of
        ' 800 give 112.
        imgBody.Left = Int((Me.Width - imgBody.Width) / 2)
        ' Centres the body in the space below the top 80 pixels: a height of 680 and a body of 400
        ' give (680 - 400 - 80) / 2 = 100, plus 80 = 180.
        imgBody.Top = Int((Me.Height - imgBody.Height - 80) / 2) + 80
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butNext_Click(sender As Object, e As EventArgs) Handles butNext.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Parented before it is shown: setting MdiParent on a shown form makes Mono run its Load
        ' again, and frmCreate2's Load can run only once.
        frmCreate2.MdiParent = frmBackground
        frmCreate2.Show()
    End Sub

    Private Sub chkSolo_CheckedChanged(sender As Object, e As EventArgs) Handles chkSolo.CheckedChanged
        ' Clicking a box that is already checked checks it again here, so one box in the group
        ' always stays checked.
        If Not ignore Then
            ignore = True
            chkSolo.CheckState = CheckState.Checked
            chkMPReg.CheckState = CheckState.Unchecked
            chkMPHot.CheckState = CheckState.Unchecked
            ' Of the three boxes in this group, only chkMPReg enables the password box.
            txtPassword.Enabled = False
            ignore = False
        End If
    End Sub

    Private Sub chkMPReg_CheckedChanged(sender As Object, e As EventArgs) Handles chkMPReg.CheckedChanged
        If Not ignore Then
            ignore = True
            chkSolo.CheckState = CheckState.Unchecked
            chkMPReg.CheckState = CheckState.Checked
            chkMPHot.CheckState = CheckState.Unchecked
            txtPassword.Enabled = True
            ignore = False
        End If
    End Sub

    Private Sub chkMPHot_CheckedChanged(sender As Object, e As EventArgs) Handles chkMPHot.CheckedChanged
        If Not ignore Then
            ignore = True
            chkSolo.CheckState = CheckState.Unchecked
            chkMPReg.CheckState = CheckState.Unchecked
            chkMPHot.CheckState = CheckState.Checked
            txtPassword.Enabled = False
            ignore = False
        End If
    End Sub

    Private Sub chkPoints_CheckedChanged(sender As Object, e As EventArgs) Handles chkPoints.CheckedChanged
        If Not ignore Then
            ignore = True
            chkPoints.CheckState = CheckState.Checked
            chkTime.CheckState = CheckState.Unchecked
            chkDominate.CheckState = CheckState.Unchecked
            ' The password box follows chkMPReg, so choosing an option in this group keeps it
            ' consistent with the first group.
            txtPassword.Enabled = chkMPReg.Checked
            ignore = False
        End If
    End Sub

    Private Sub chkTime_CheckedChanged(sender As Object, e As EventArgs) Handles chkTime.CheckedChanged
        If Not ignore Then
            ignore = True
            chkPoints.CheckState = CheckState.Unchecked
            chkTime.CheckState = CheckState.Checked
            chkDominate.CheckState = CheckState.Unchecked
            txtPassword.Enabled = chkMPReg.Checked
            ignore = False
        End If
    End Sub

    Private Sub chkDominate_CheckedChanged(sender As Object, e As EventArgs) Handles chkDominate.CheckedChanged
        If Not ignore Then
            ignore = True
            chkPoints.CheckState = CheckState.Unchecked
            chkTime.CheckState = CheckState.Unchecked
            chkDominate.CheckState = CheckState.Checked
            txtPassword.Enabled = chkMPReg.Checked
            ignore = False
        End If
    End Sub
End Class
