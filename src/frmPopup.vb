Public Class frmPopup

    Public Sub New()
        InitializeComponent()
        ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
        Me.MdiParent = frmBackground
    End Sub

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = Park_Wars.frmBackground
        Me.Visible = False

        'Set form position to center of the background form
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)

        Me.Visible = True

    End Sub

    Public Sub MoveBar()

        ' Keeps the bar within its full 260 pixels; 5 of 10 increments gives 130.
        If iIncrements > iProgress Then
            iIncrements = iProgress
        End If

        imgProgressBar.Width = (iIncrements / iProgress) * 260

        ' Lets the window repaint while the caller keeps working.
        PSDoevents()

    End Sub

End Class
