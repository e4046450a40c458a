''' <summary>
''' Lets the player buy extra acres for one of their own venues, or close a whole venue or a single
''' attraction in it. Picking a venue in cmbVenue runs LoadZones, which fills cmbZones, whose
''' selection runs LoadAttractions to fill cmbAttraction; every list is rebuilt in name order.
''' CalcAcreStats works out the developable-area preview and the price from txtAcres and stores
''' AcresBought and ExpansionCost, which the confirm button then charges, so confirm always applies
''' the last computed figures. The LoadForm flag stops txtAcres_TextChanged from reacting while code
''' rather than the user rewrites the acres box.
''' </summary>
Public Class frmExpand
    Private AcresBought As Int16
    Private ExpansionCost As Int64
    ''' <summary>
    ''' Available square footage of the selected venue, captured by LoadZones and added to the
    ''' developable-area preview.
    ''' </summary>
    Private LandBack As Int64
    ''' <summary>
    ''' Square footage used by the selected attraction, set when it is picked and handed back to the
    ''' venue's available land when that attraction is closed.
    ''' </summary>
    Private LandBackAttraction As Int64
    Private VenueList As New ArrayList
    Private ZoneList As New ArrayList
    Private AttractionPickList As New ArrayList
    ''' <summary>
    ''' True only when edits to txtAcres should be checked and priced; false while code is changing
    ''' the box.
    ''' </summary>
    Private LoadForm As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmCollections_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Visible = False
        ' Centres the form over frmBackground; for example, a background 1000 wide and a form 600
        ' wide give a left offset of Int(400 / 2) = 200.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True
    End Sub

    Sub SetupForm()
        ' Cleared because it is only filled in once an attraction is picked.
        labLandBack.Text = ""
        ' The "0,000" pattern pads small values, so 500 would show as "0,500"; the attraction
        ' handler branches on 1000 for that reason.
        labPerAcre.Text = "$" & Format(GameFile.LandCost, "0,000") & "per acre"
        ' With the flag off, the txtAcres reset that LoadZones makes during the rebind skips the
        ' change handler; LoadZones recalculates itself.
        LoadForm = False
        LoadVenues()
        LoadForm = True
    End Sub

    Private Sub LoadVenues()
        'Get List
        Dim VenueCount As Int16
        Dim NameList(1000) As String
        Dim IDList(1000) As Int16
        VenueList.Clear()
        ' The combo is unbound before Items.Clear, because a ListBox-style control refuses to
        ' clear its items while a DataSource is set.
        cmbVenue.DataSource = Nothing
        cmbVenue.Items.Clear()

        'Sort the results
        Dim TempString As String
        Dim TempInt As Int16
        For Index = 1 To ProjectList.Count
            ' Only venues owned by the loaded company and not of project type 3 are offered; slot
            ' 0 of both arrays is unused.
            If ProjectList.Item(Index).ProjectOwner = CompanyLoaded And ProjectList.Item(Index).ProjectType <> 3 Then
                VenueCount += 1
                NameList(VenueCount) = ProjectList.Item(Index).GetProjectName
                IDList(VenueCount) = ProjectList.Item(Index).ProjectID
            End If
        Next
        ' Bubble sort by name: each pass swaps out-of-order neighbours, and the ID is swapped
        ' together with its name so each pair stays aligned.
        For Index = 1 To VenueCount
            For Index2 = 1 To VenueCount - 1
                If NameList(Index2) > NameList(Index2 + 1) Then
                    'Not in order, swap them
                    TempString = NameList(Index2)
                    NameList(Index2) = NameList(Index2 + 1)
                    NameList(Index2 + 1) = TempString
                    TempInt = IDList(Index2)
                    IDList(Index2) = IDList(Index2 + 1)
                    IDList(Index2 + 1) = TempInt
                End If
            Next
        Next
        'Add them to the array
        For Index = 1 To VenueCount
            VenueList.Add(New ValueDescriptionPair(IDList(Index), NameList(Index)))
        Next
        ' The placeholder has value 0, which LoadZones treats as no park and skips, so there is
        ' nothing to confirm.
        If VenueCount = 0 Then
            ' With no venues, this placeholder row is the only entry.
            VenueList.Add(New ValueDescriptionPair(0, "<no attraction venues>"))
            butConfirm.Visible = False
        End If

        With Me.cmbVenue
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' The DataSource is bound last; binding selects the first entry, which raises
            ' SelectedIndexChanged and so starts the LoadZones and LoadAttractions chain.
            .DataSource = VenueList
        End With
    End Sub

    Private Sub cmbVenue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVenue.SelectedIndexChanged
        LoadZones()
    End Sub

    Private Sub LoadZones()
        'Get List
        Dim ZoneCount As Int16
        Dim NameList(50) As String
        Dim IDList(50) As Int16
        If cmbVenue.SelectedValue > 0 Then
            With ProjectList.Item(cmbVenue.SelectedValue)
                labCurrentLand.Text = Format(.LandOwned, "0,000") & " SqFt"
                labCurrentAvail.Text = Format(.LandAvail, "0,000") & " SqFt"
                ' The combo value is the ProjectID, which is also the key into ProjectList.
                LandBack = .LandAvail
            End With
            ' The acres box is reset to 1 for each newly chosen venue, and CalcAcreStats is then
            ' called directly, because the TextChanged handler does nothing while LoadForm is
            ' false and also does not fire when the text was already 1.
            txtAcres.Text = 1
            CalcAcreStats()
            ZoneList.Clear()
            cmbZones.DataSource = Nothing
            cmbZones.Items.Clear()

            'Sort the results
            For Index = 1 To 50
                ' Zone slots run from 1 to 50; a slot with an empty name is unused. IDList keeps
                ' the slot number so that it follows its name through the sort.
                If ProjectList.Item(cmbVenue.SelectedValue).GetZoneName(Index) = "" Then
                    'Nadda, skippy
                Else
                    ZoneCount += 1
                    NameList(ZoneCount) = ProjectList.Item(cmbVenue.SelectedValue).GetZoneName(Index)
                    IDList(ZoneCount) = Index
                End If
            Next
            Dim TempString As String
            Dim TempInt As Int16
            For Index = 1 To ZoneCount
                For Index2 = 1 To ZoneCount - 1
                    If NameList(Index2) > NameList(Index2 + 1) Then
                        'Not in order, swap them
                        TempString = NameList(Index2)
                        NameList(Index2) = NameList(Index2 + 1)
                        NameList(Index2 + 1) = TempString
                        TempInt = IDList(Index2)
                        IDList(Index2) = IDList(Index2 + 1)
                        IDList(Index2 + 1) = TempInt
                    End If
                Next
            Next
            ' "View All" is added before the sorted zones, so it always heads the list and is the
            ' entry selected when the list is bound.
            ZoneList.Add(New ValueDescriptionPair(0, "View All"))
            For Index = 1 To ZoneCount
                ZoneList.Add(New ValueDescriptionPair(IDList(Index), NameList(Index)))
            Next

            With Me.cmbZones
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = ZoneList
            End With
        End If
    End Sub

    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZones.SelectedIndexChanged
        LoadAttractions()
    End Sub

    Private Sub LoadAttractions()
        'Get List
        Dim AttractionCount As Int16
        Dim NameList(1000) As String
        Dim IDList(1000) As Int16
        Dim SelectedZoneID As Int16
        ' The value is the zone's slot, as the build screens store it. "View All" has value 0,
        ' which the filter below lets match every attraction.
        SelectedZoneID = cmbZones.SelectedValue
        AttractionPickList.Clear()
        cmbAttraction.DataSource = Nothing
        cmbAttraction.Items.Clear()

        'Sort the results
        For Index = 1 To 1000
            ' Attraction slots run from 1 to 1000, and a positive entry is a key into
            ' AttractionList; zero marks an empty slot.
            If ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(Index) > 0 Then
                If AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(Index)).ZoneID = SelectedZoneID Or SelectedZoneID = 0 Then
                    AttractionCount += 1
                    NameList(AttractionCount) = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(Index)).GetAttractionName
                    IDList(AttractionCount) = ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(Index)
                End If
            End If
        Next
        ' When nothing matches, cmbAttraction is left cleared and unbound, so its SelectedValue is
        ' Nothing, which both the pick handler and the close button check.
        If AttractionCount > 0 Then
            Dim TempString As String
            Dim TempInt As Int16
            For Index = 1 To AttractionCount
                For Index2 = 1 To AttractionCount - 1
                    If NameList(Index2) > NameList(Index2 + 1) Then
                        'Not in order, swap them
                        TempString = NameList(Index2)
                        NameList(Index2) = NameList(Index2 + 1)
                        NameList(Index2 + 1) = TempString
                        TempInt = IDList(Index2)
                        IDList(Index2) = IDList(Index2 + 1)
                        IDList(Index2 + 1) = TempInt
                    End If
                Next
            Next

            For Index = 1 To AttractionCount
                AttractionPickList.Add(New ValueDescriptionPair(IDList(Index), NameList(Index)))
            Next

            With Me.cmbAttraction
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = AttractionPickList
            End With
        End If
    End Sub

    Private Sub cmbAttractions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAttraction.SelectedIndexChanged
        ' Guards against an empty attraction list, where SelectedValue is Nothing.
        If cmbAttraction.SelectedValue <> Nothing Then
            LandBackAttraction = AttractionList.Item(cmbAttraction.SelectedValue).LandUsed
            If AttractionList.Item(cmbAttraction.SelectedValue).LandUsed >= 1000 Then
                labLandBack.Text = Format(AttractionList.Item(cmbAttraction.SelectedValue).LandUsed, "0,000") & " SqFt"
            Else
                labLandBack.Text = AttractionList.Item(cmbAttraction.SelectedValue).LandUsed & " SqFt"
            End If
        End If
    End Sub

    Private Sub txtAcres_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcres.TextChanged
        If LoadForm Then
            ' The flag is dropped before the box is rewritten, so the corrections below do not
            ' re-enter this handler; it is restored at the end.
            LoadForm = False
            'first fix anything that isnt a number
            If Val(txtAcres.Text) <= 0 Or txtAcres.Text = "" Or txtAcres.Text = " " Then
                txtAcres.Text = 1

            ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 1 Then
                ' Caps the venue's total acres per project type: 500 for type 1, 100 for type 2
                ' and 200 for type 4, counting existing land as Int(LandOwned / 43000). For
                ' example, with LandOwned 4,300,000 (100 acres) a type-1 request of 450 becomes
                ' 400; a venue already at its cap gets 0, which makes CalcAcreStats hide the
                ' confirm button.
                If Val(txtAcres.Text) + Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000) > 500 Then
                    txtAcres.Text = 500 - Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000)
                End If

            ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 2 Then
                If Val(txtAcres.Text) + Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000) > 100 Then
                    txtAcres.Text = 100 - Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000)
                End If

            ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 4 Then
                If Val(txtAcres.Text) + Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000) > 200 Then
                    txtAcres.Text = 200 - Int(ProjectList.Item(cmbVenue.SelectedValue).LandOwned / 43000)
                End If
            End If
            CalcAcreStats()
            LoadForm = True
        End If
    End Sub

    Private Sub CalcAcreStats()
        Dim ThemeValue As Double
        Dim QualityValue As Double
        ' The conversion used throughout is 43000 sq ft per acre.
        AcresBought = Val(txtAcres.Text)
        labAcres.Text = Format(AcresBought * 43000, "0,000") & " SqFt (" & AcresBought & " acres)"
        'Calculate Area
        If ProjectList.Item(cmbVenue.SelectedValue).Spacing = 0 Then 'Small
            ' The developable share depends on Spacing: 60% for 0, 50% for 1, otherwise 40%. For
            ' example, 2 acres at Spacing 0 give Int(86000 * 0.6) = 51,600 plus LandBack.
            labDevAcres.Text = Format(Int((AcresBought * 43000) * 0.6) + LandBack, "0,000") & " SqFt"
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).Spacing = 1 Then 'Med
            labDevAcres.Text = Format(Int((AcresBought * 43000) * 0.5) + LandBack, "0,000") & " SqFt"
        Else
            labDevAcres.Text = Format(Int((AcresBought * 43000) * 0.4) + LandBack, "0,000") & " SqFt"
        End If
        '
        'Calculate value
        QualityValue = ((ProjectList.Item(cmbVenue.SelectedValue).QualityLevel - 1) * 0.5) + 1
        ThemeValue = ProjectList.Item(cmbVenue.SelectedValue).ThemeLevel
        If AcresBought > 0 Then
            butConfirm.Visible = True
            ' Price = land (LandCost per acre) + development (43000 * 0.6 sq ft per acre at 1.25 *
            ' quality * theme) + 4000 for every 375 sq ft of the remaining 40%. For example, 1
            ' acre with LandCost 10000 and both multipliers at 1 gives 10000 + 32250 + 183466.67,
            ' truncated to 225,716.
            ExpansionCost = Int((GameFile.LandCost * AcresBought) + (AcresBought * 43000 * 0.6 * (1.25 * QualityValue * ThemeValue)) + (((AcresBought * 43000) * 0.4) / 375 * 4000))
            labCosts.Text = "$" & Format(ExpansionCost, "0,000")
        Else
            ExpansionCost = 0
            labCosts.Text = "N/A"
            butConfirm.Visible = False
        End If
    End Sub

    Private Sub butConfirmChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butConfirm.Click
        Dim CurrentTransaction As New clsTransaction
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Nothing is changed when the company cannot afford the price.
        If ExpansionCost > CompanyList.Item(CompanyLoaded).Money Then
            MsgBox("You do not have enough money for this project")
        Else
            With ProjectList.Item(cmbVenue.SelectedValue)
                ' Owned land grows by the full area, while available land grows only by the
                ' Spacing share used in the preview.
                .LandOwned = .LandOwned + (AcresBought * 43000)
                If .Spacing = 0 Then 'small
                    .LandAvail = .LandAvail + (Int(AcresBought * 43000 * 0.6))
                ElseIf .Spacing = 1 Then 'medium
                    .LandAvail = .LandAvail + (Int(AcresBought * 43000 * 0.5))
                ElseIf .Spacing = 2 Then 'large
                    .LandAvail = .LandAvail + (Int(AcresBought * 43000 * 0.4))
                End If
                Dim Temp6 As String
                Temp6 = CompanyList.Item(CompanyLoaded).GetCompanyName & " has expanded their land at " & .GetProjectName & "."
                ' Logs the expansion as a transaction stamped with the current game week and year.
                CurrentTransaction = New clsTransaction
                CurrentTransaction.CompanyID = CompanyLoaded
                CurrentTransaction.GameWeek = GameFile.GameWeek
                CurrentTransaction.GameYear = GameFile.GameYear
                CurrentTransaction.SetAction(Temp6)
                TransactionList.Add(CurrentTransaction)
            End With
            CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - ExpansionCost
            CompanyList.Item(CompanyLoaded).LandOwned = CompanyList.Item(CompanyLoaded).LandOwned + (AcresBought * 43000)
            ' The cost is split: the land part goes to the company's LandCost, and the rest of
            ' ExpansionCost goes to NewAttractionCost. In the example above, 10,000 goes to
            ' LandCost and 215,716 goes to NewAttractionCost.
            CompanyList.Item(CompanyLoaded).LandCost = CompanyList.Item(CompanyLoaded).LandCost + (GameFile.LandCost * AcresBought)
            CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + (ExpansionCost - (GameFile.LandCost * AcresBought))
            ' Refreshes the money shown in the top bar after the charge.
            frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")
        End If
    End Sub

    Private Sub butCloseVenue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCloseVenue.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If chkCloseAll.CheckState = CheckState.Checked Then
            With ProjectList.Item(cmbVenue.SelectedValue)
                ' An owner of -1 takes the venue out of the LoadVenues filter, and every
                ' attraction in its slots is released the same way before the venue list is
                ' rebuilt.
                .ProjectOwner = -1
                For index = 1 To 1000
                    If .GetAttractionID(index) > 0 Then
                        AttractionList.Item(.GetAttractionID(index)).AttractionOwner = -1
                    End If
                Next
            End With
            LoadVenues()
        ElseIf cmbAttraction.SelectedValue <> Nothing Then
            With ProjectList.Item(cmbVenue.SelectedValue)
                ' Closing one attraction returns its land to the venue's available total before it
                ' is released.
                .LandAvail = .LandAvail + LandBackAttraction
                AttractionList.Item(cmbAttraction.SelectedValue).AttractionOwner = -1
                For index = 1 To 1000
                    If .GetAttractionID(index) = cmbAttraction.SelectedValue Then
                        ' Removes the attraction from the slot list by shifting every later slot
                        ' down one and zeroing slot 1000; for example, [5, 9, 12, 0] becomes [5,
                        ' 12, 0, 0] when 9 is removed. Setting index to 1000 ends the outer loop
                        ' after the first match.
                        For index2 = index To 999
                            .SetAttractionID(.GetAttractionID(index2 + 1), index2)
                        Next
                        .SetAttractionID(0, 1000)
                        index = 1000
                    End If
                Next
            End With
            ' Rebuilds the attraction list for the same zone filter, so the closed attraction
            ' disappears from it.
            LoadAttractions()
        End If
    End Sub

    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

End Class
