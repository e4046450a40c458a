''' <summary>
''' MDI child strip whose setup clears the tip image, brings itself forward, re-shows itself and
''' sits at the left edge, as wide as the top bar.
''' </summary>
Public Class frmWidgetTips
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        MdiParent = frmBackground
    End Sub
    Public Sub SetupWidget()
        UpdateWidget_Tips()
        Me.Visible = False
        Me.Visible = True
        Me.Top = 157
        Me.Left = 0
        Me.Width = frmTopBar.Width
    End Sub
    Public Sub UpdateWidget_Tips()
        imgTipBox.Image = Nothing
        Me.BringToFront()
    End Sub
End Class
