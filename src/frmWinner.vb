''' <summary>
''' MDI child dialog that, on load, centres itself over the background form and names the winning
''' company by the game's end setting; its cancel button beeps and closes it.
''' </summary>
Public Class frmWinner
    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        MdiParent = frmBackground
        Me.Visible = False
        Left = frmBackground.Left + Int((frmBackground.Width - Width) / 2)
        Top = frmBackground.Top + Int((frmBackground.Height - Height) / 2)
        Me.Visible = True
        FindWinner()
    End Sub
    Private Sub FindWinner()
        Dim i, iHighest, lHighestScore As Short

        ' Settings of 2 or below pick the highest Points, and ties go to the earlier company:
        ' points 5, 7, 7 make company 2 win.
        Select Case GameFile.EndSetting
            Case Is <= 2
                iHighest = 0 : lHighestScore = 0
                For i = 1 To CompanyList.Count()
                    If iHighest = 0 OrElse CompanyList.Item(i).Points > lHighestScore Then
                        lHighestScore = CompanyList.Item(i).Points
                        iHighest = i
                    End If
                Next i
                labWinner.Text = CompanyList.Item(iHighest).GetCompanyName()
            Case 3
                ' Setting 3 keeps the last company with positive Money; if none has any, the label
                ' is left unchanged.
                For i = 1 To CompanyList.Count
                    If CompanyList.Item(i).Money > 0 Then
                        iHighest = i
                    End If
                Next i
                If iHighest > 0 Then labWinner.Text = CompanyList.Item(iHighest).GetCompanyName()
        End Select
    End Sub
    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub
End Class
