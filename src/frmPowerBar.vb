Public Class frmPowerBar

    Private Sub frmPowerBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = Park_Wars.frmBackground

        'Dock the bar to the bottom of the background form
        Me.Dock = DockStyle.Bottom


        ' Read after docking so it holds the docked top edge.
        TickerTop = Me.Top

    End Sub


End Class
