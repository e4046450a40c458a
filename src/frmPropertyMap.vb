''' <summary>
''' A read-only map of one venue: drawn by the build form of its type, as that form draws it, and
''' shown here without the build form's click events.
''' </summary>
Public Class frmPropertyMap

    Public Sub New()
        InitializeComponent()
        ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
        Me.MdiParent = frmBackground
    End Sub

    Private Sub frmPropertyMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = Int((frmBackground.ClientSize.Width - Me.Width) / 2)
        Me.Top = 107

    End Sub

    Public Sub ShowProperty(ByVal projectID As Short)

        Dim builder As Form = Nothing
        Dim map As Panel = Nothing
        Dim marker As Label

        fraPark.Controls.Clear()
        fraPark.BackgroundImage = Nothing

        ' IDs equal list positions, so the ID is the index the build forms take.
        Select Case ProjectList.Item(projectID).ProjectType
            Case 1
                Dim park As New frmBuildThemeParkAdd
                park.loadLocations(projectID)
                builder = park
                map = park.fraPark
            Case 2
                Dim waterPark As New frmBuildWaterParkAdd
                waterPark.RedrawAttractions(projectID)
                builder = waterPark
                map = waterPark.fraPark
            Case 4
                Dim district As New frmBuildEntDistrctAdd
                district.LoadAttractions(projectID)
                builder = district
                map = district.fraPark
        End Select

        If map IsNot Nothing Then
            fraPark.BackgroundImage = map.BackgroundImage
            For Each drawn As Label In map.Controls
                marker = New Label
                marker.Location = drawn.Location
                marker.AutoSize = True
                marker.BackColor = drawn.BackColor
                marker.Name = drawn.Name
                marker.Font = drawn.Font
                marker.ForeColor = drawn.ForeColor
                marker.Text = drawn.Text
                fraPark.Controls.Add(marker)
            Next
            map.BackgroundImage = Nothing
            builder.Dispose()
        End If

    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()

    End Sub

End Class
