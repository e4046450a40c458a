''' <summary>
''' Shows a seven-week lookahead of crowd levels on a panel of header labels, starting from the
''' current game week. SetupWidget binds the two label arrays from fraHeader, fills them through
''' UpdateWidget_Crowd and then places the form below the top bar at its width. The arrays stay
''' empty until SetupWidget runs, so UpdateWidget_Crowd depends on it having been called first.
''' </summary>
Public Class frmWidgetCrowd
    Dim labGame() As Label
    Dim labDay() As Label

    Private Sub frmWidgetCrowd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MdiParent = My.Forms.frmBackground

    End Sub

    Public Sub SetupWidget()

        labGame = ControlArrayUtils.getControlArrayPanel(Me, fraHeader, "labGame", "")
        labDay = ControlArrayUtils.getControlArrayPanel(Me, fraHeader, "labDay", "")
        UpdateWidget_Crowd()

        Visible = False
        Visible = True

        Top = 107
        Left = 0
        Width = My.Forms.frmTopBar.Width

    End Sub

    Public Sub UpdateWidget_Crowd()

        Dim ii As Int16
        Dim tempNum As Int16

        ' Each row ii shows the week ii - 1 after GameFile.GameWeek, and the labels are read at
        ' indexes 1 to 7.
        For ii = 1 To 7

            Dim nextWeek As Int16 = GameFile.GameWeek + (ii - 1)
            If nextWeek <= 52 Then
                'CROWD COUNT
                tempNum = Int(GetGuests(nextWeek) / 25) - 2
                If tempNum < 1 Then
                    tempNum = 1
                ElseIf tempNum > 10 Then
                    tempNum = 10
                End If

                'LABEL TEXT
                Dim tempMonth As String
                tempMonth = ""
                ' Each month's last week is its upper bound, so week 13 is March and week 14 is
                ' April.
                If nextWeek <= 4 Then
                    tempMonth = "January"
                ElseIf nextWeek <= 8 Then
                    tempMonth = "February"
                ElseIf nextWeek <= 13 Then
                    tempMonth = "March"
                ElseIf nextWeek <= 17 Then
                    tempMonth = "April"
                ElseIf nextWeek <= 22 Then
                    tempMonth = "May"
                ElseIf nextWeek <= 26 Then
                    tempMonth = "June"
                ElseIf nextWeek <= 30 Then
                    tempMonth = "July"
                ElseIf nextWeek <= 35 Then
                    tempMonth = "August"
                ElseIf nextWeek <= 39 Then
                    tempMonth = "September"
                ElseIf nextWeek <= 44 Then
                    tempMonth = "October"
                ElseIf nextWeek <= 48 Then
                    tempMonth = "November"
                ElseIf nextWeek <= 52 Then
                    tempMonth = "December"
                End If

                labDay(ii).Text = tempMonth & " - Week " & CStr(CInt(nextWeek))
                labGame(ii).Text = CStr(CInt(tempNum))

            Else
                ' Rows past week 52 are blanked, so GameWeek 50 fills only rows 1 to 3.
                labDay(ii).Text = ""
                labGame(ii).Text = ""
            End If
        Next

        BringToFront()

    End Sub
End Class
