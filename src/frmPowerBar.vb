Public Class frmPowerBar

    Private Sub frmPowerBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = Park_Wars.frmBackground

        'Dock the bar to the bottom of the background form
        Me.Dock = DockStyle.Bottom


        ' Read after docking so it holds the docked top edge.
        TickerTop = Me.Top

    End Sub

    ''' <summary>
    ''' Every 2 seconds the next ticker entry that ShowDate filled (1 to TickerCount) is shown, its
    ''' four parts on one line.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If TickerCount < 1 Then Exit Sub
        TickerIndex = TickerIndex + 1
        If TickerIndex > TickerCount Then TickerIndex = 1
        labMessage.Text = Trim(TickerList1(TickerIndex) & " " & TickerList2(TickerIndex) & " " & TickerList3(TickerIndex) & " " & TickerList4(TickerIndex))

    End Sub

End Class
