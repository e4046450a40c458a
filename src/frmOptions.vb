''' <summary>
''' Lets the player view and change three game settings held in GameFile: turn length, land cost and
''' maximum visitors. On load the form centres itself over the background form and turns TurnSpeed,
''' counted in weeks, into a combo index. Continue turns the index back into weeks and writes all
''' three values, while Cancel closes without writing.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = Park_Wars.frmBackground
        Me.Visible = False

        'Set form position to center of the background form
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)

        'Set up combo box
        cmbGameSpeed.Items.Clear()
        cmbGameSpeed.Items.Add("1 Week")
        cmbGameSpeed.Items.Add("2 Weeks")
        cmbGameSpeed.Items.Add("3 Weeks")
        cmbGameSpeed.Items.Add("1 Quarter")
        cmbGameSpeed.Items.Add("1 Year")

        With GameFile

            ' TurnSpeed 1 to 3 selects index 0 to 2, so 2 picks "2 Weeks"; 13 weeks is a quarter,
            ' and any value above 13 shows as "1 Year".
            If .TurnSpeed < 13 Then
                cmbGameSpeed.SelectedIndex = .TurnSpeed - 1
            ElseIf .TurnSpeed = 13 Then
                cmbGameSpeed.SelectedIndex = 3
            Else
                cmbGameSpeed.SelectedIndex = 4
            End If

            txtLandCost.Text = .LandCost
            txtMaxVisitors.Text = .MaxVisitors

        End With

        Me.Visible = True

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.Close()

    End Sub

    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        With GameFile

            ' Reverses the load mapping: index 4 stores 52 weeks for a year.
            If cmbGameSpeed.SelectedIndex < 3 Then
                .TurnSpeed = cmbGameSpeed.SelectedIndex + 1
            ElseIf cmbGameSpeed.SelectedIndex = 3 Then
                .TurnSpeed = 13
            Else
                .TurnSpeed = 52
            End If

            ' Val reads leading digits and gives 0 when there are none, so "12abc" stores 12.
            .LandCost = Val(txtLandCost.Text)

            .MaxVisitors = Val(txtMaxVisitors.Text)

            ' The values change only in GameFile, and the form stays open after this message.
            MsgBox("Changes Saved!")

        End With

    End Sub

End Class
