Option Explicit On


Module modBinary

    ''' <summary>
    ''' Replaces every global list with a new empty one. The Get routines only ever Add, so this
    ''' must run before GetBinary, or loaded records are appended after whatever the lists already
    ''' hold.
    ''' </summary>
    Public Sub CleanStructures() 'clear out all data sets.

        Config = New clsConfig
        AttractionList = New clsAttractionList
        CompanyList = New clsCompanyList
        ProjectList = New clsProjectList
        TransactionList = New clsTransactionList
        RideList = New clsRideList
    End Sub
    ''' <summary>Loads the game binary.</summary>
    ''' <param name="sFile">Full path to the file being loaded</param>
    ''' <remarks>As of v1.x the file saves are split into a .pwf file and multiple .pyr files per project.</remarks>
    Public Sub LoadGameBinary(ByVal sFile As String)

        Dim sTemp As String

        ' Dir returns an empty string when no such folder exists. The check is needed because
        ' MkDir raises an error if the folder is already there.
        If Dir(My.Application.Info.DirectoryPath & "\saves", FileAttribute.Directory) = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\") 'make folder.
        End If
        ' Dir gives an empty string when sFile matches no file, so a missing save ends here with a
        ' message and no data is changed.
        sTemp = Dir(sFile)

        If sTemp = "" Then
            MsgBox("There is no save game to load!")    'explain to user why the .pwf isn't being loaded.
            Exit Sub
        End If

        '-load the .pwf file

        Call GetBinary(sFile)

    End Sub

    ''' <summary>retrieves the binary information for the game.</summary>
    ''' <remarks></remarks>
    Public Sub GetBinary(ByVal sFile As String)

        ' This sub will read the binary file back in
        ' and transform them into the necessary structures.  Don't forget to 
        ' redimension your class modules to the proper number before filling
        ' them will information.
        'Here we'd load in the process bar

        '-show progress form
        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 7
            iIncrements = 0
        End With

        frmPopup.labMessage.Text = "Loading Game..."
        PSDoevents()

        ' File number 1 stays open until the FileClose below. Every Get routine reads the next
        ' record from number 1 at its current position, so they must run only from here and in
        ' exactly the order StoreBinary writes them. Opening fails if number 1 is already open
        ' elsewhere.
        Dim lCounter As Short
        'Open the file.
        FileOpen(1, sFile, OpenMode.Binary, OpenAccess.Read)

        '1. Config
        Call GetConfig()
        ' The header has to come first because its five counts decide how many records of each
        ' kind follow. A count of zero skips that loop and reads nothing. The records carry no
        ' markers, so any mismatch in a count or a record's size shifts every record after it.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '2. Companies
        For lCounter = 1 To Config.iCompanies
            Call GetCompany()
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '3. General Game File
        Call GetGameFile()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '4. Projects
        For lCounter = 1 To Config.iProjects
            Call GetProject()
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '5. Attractions
        For lCounter = 1 To Config.iAttractions
            Call GetAttraction()
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '6. Transactions
        For lCounter = 1 To Config.iTransactions
            Call GetTransaction()
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '7. Rides
        For lCounter = 1 To Config.iRides
            Call GetRide()
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'Close the file.
        FileClose(1)

        '-now, copy the save file to the proper directory
        FileCopy(My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\career.pwf", My.Application.Info.DirectoryPath & "\saves\working.pwf")

        '-copy .pyr (v1.x) file to temp directory
        Dim sTemp As String
        ' The career folder name comes from the game record read in step 3, so the career.pwf copy
        ' above and the .pyr copies here must stay after the file has been read.
        Dim filespec As String
        Dim path As String
        filespec = "*.pyr"
        path = My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\"
        ' Dir() with no argument returns the next match of the last pattern and an empty string
        ' when none are left. A Dir call with a pattern inside this loop would restart the search.
        sTemp = Dir(path & filespec)
        Do Until sTemp = ""
            FileCopy(path & sTemp, My.Application.Info.DirectoryPath & "\saves\" & sTemp)
            sTemp = Dir()
        Loop

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' The bar is advanced eight times in all, once per section and once more after the file
        ' copies.
        frmPopup.Close()
    End Sub
    ''' <summary>Here the File object is being extracted out of Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub GetConfig()


        Dim temp As Config_Input
        Dim dummy As Config_Input

        '-pull it from the binary file
        '-here the binary file's header is pulled out
        FileGet(1, temp)
        ' Only the five counts are taken from the header. Other members of Config are not touched
        ' here.
        dummy = temp

        '-copy it into the proper structure
        With Config
            .iAttractions = dummy.iAttractions
            .iCompanies = dummy.iCompanies
            .iProjects = dummy.iProjects
            .iTransactions = dummy.iTransactions
            .iRides = dummy.iRides
        End With
    End Sub
    ''' <summary>Here the Company object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the company object</remarks>
    Public Sub GetCompany()

        ' Reads one Company_Input record at the current position of file 1 and adds a new
        ' clsCompany to CompanyList. The fields and array bounds must match StoreCompany exactly.
        Dim temp As Company_Input
        Dim dummy As Company_Input

        '-create the instance for the company object.
        Dim objCompany As clsCompany
        objCompany = New clsCompany()

        '-pull company info from binary file
        FileGet(1, temp)
        dummy = temp

        '-pull company info from binary file
        With objCompany

            .CompanyID = dummy.CompanyID
            .IntExpense = dummy.IntExpense
            .IsHuman = dummy.IsHuman
            .LandCost = dummy.LandCost
            .LOCAvail = dummy.LOCAvail
            .Money = dummy.Money
            .NewAttractionCost = dummy.NewAttractionCost
            .LandOwned = dummy.LandOwned
            .BuildAgr = dummy.BuildAgr
            .FinanceAgr = dummy.FinanceAgr
            .ParkBalance = dummy.ParkBalance
            .ProjectInt = dummy.ProjectInt
            .RideBalance = dummy.RideBalance
            .RefurbCost = dummy.RefurbCost
            .RnDCost = dummy.RnDCost
            .ThemePref = dummy.ThemePref
            .SkillSetting = dummy.SkillSetting
            .Points = dummy.Points

            .Goal_NewAttraction = dummy.Goal_NewAttraction
            .Goal_NewRestaurant = dummy.Goal_NewRestaurant
            .Goal_NewStore = dummy.Goal_NewStore
            .Goal_ParkVisitors = dummy.Goal_ParkVisitors
            .Goal_RnD = dummy.Goal_RnD

            .SetCompanyLogo(dummy.CompanyLogo)
            .SetCompanyName(dummy.CompanyName)
            .SetCompanyPassword(dummy.CompanyPassword)

            'get the additional info from the rest of the record
            For iCounter As Short = 1 To 1000

                ' Indexes run from 1 to 1000 on both the read and write side, so index 0 of these
                ' arrays is never used here.
                .SetRideRnDLevel(dummy.RideRnDLevel(iCounter), iCounter)
                .SetRnDWeeksLeft(dummy.RnDWeeksLeft(iCounter), iCounter)

            Next iCounter

        End With

        CompanyList.Add(objCompany)


    End Sub
    ''' <summary>Here the Game object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the overall game</remarks>
    Public Sub GetGameFile()

        Dim iCounter As Short
        Dim temp As GameFile_Input
        Dim dummy As GameFile_Input 'the main variable.


        FileGet(1, temp)
        dummy = temp

        With GameFile
            .EndSetting = dummy.EndSetting
            .GameWeek = dummy.GameWeek
            .GameYear = dummy.GameYear
            .IsMPHot = dummy.IsMPHot
            .IsMPReg = dummy.IsMPReg
            .LandCost = dummy.LandCost
            .MaintAvg = dummy.MaintAvg
            .MaxVisitors = dummy.MaxVisitors
            .MinWage_Maint = dummy.MinWage_Maint
            .MinWage_Serv = dummy.MinWage_Serv
            .ServAvg = dummy.ServAvg
            ' The save name set here is what GetBinary and StoreBinary use to build the career
            ' folder path.
            .SetSaveName(dummy.SaveName)
            .TurnNum = dummy.TurnNum
            .TurnSpeed = dummy.TurnSpeed
            .SetMasterPassword(dummy.MasterPassword)

            .SetFTPPassword(dummy.FTPPassword)
            .SetFTPSite(dummy.FTPSite)
            .SetFTPUser(dummy.FTPUser)

            ' Each loop bound here (52, 10, 7, 3, 6) must equal the matching one in StoreGameFile
            ' and stay within the arrays of GameFile_Input.
            For iCounter = 1 To 52

                .SetAttendance(dummy.Attendance(iCounter), iCounter)

            Next iCounter

            For iCounter = 1 To 10
                .SetPartyLevels(dummy.PartyLevels(iCounter), iCounter)
            Next iCounter

            For iCounter = 1 To 7
                .SetThrillLevels(dummy.ThrillLevels(iCounter), iCounter)
            Next iCounter

            For iCounter = 1 To 3
                .SetTimeLevels(dummy.TimeLevels(iCounter), iCounter)
            Next iCounter

            For iCounter = 1 To 6
                .SetWealthLevels(dummy.WealthLevels(iCounter), iCounter)
            Next iCounter


        End With

    End Sub
    ''' <summary>Here the Project object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the Event/Project object</remarks>
    Public Sub GetProject()

        Dim sCounter As Integer

        Dim temp As Project_Input
        Dim dummy As Project_Input 'the main variable.

        Dim objProject As clsProject
        objProject = New clsProject   'declare project object

        FileGet(1, temp)  'pick up the data.
        dummy = temp

        With objProject

            .AdvWeek = dummy.AdvWeek
            .Arcade = dummy.Arcade

            .AutoManage = dummy.AutoManage
            .Capacity = dummy.Capacity
            .CleanDays = dummy.CleanDays
            .CleanPoints = dummy.CleanPoints
            .DeluxePool = dummy.DeluxePool
            .HoursOpen = dummy.HoursOpen

            .LandAvail = dummy.LandAvail
            .LandOwned = dummy.LandOwned
            .LandUsed = dummy.LandUsed
            .LTQ = dummy.LTQ
            .MaintStaff = dummy.MaintStaff
            .MaintWage = dummy.MaintWage

            .NumRooms = dummy.NumRooms
            .PoolSF = dummy.PoolSF
            .Price = dummy.Price
            .SetProjectBG(dummy.ProjectBG)
            .ProjectCost = dummy.ProjectCost
            .ProjectID = dummy.ProjectID
            .SetProjectName(dummy.ProjectName)

            .ProjectOwner = dummy.ProjectOwner
            .ProjectType = dummy.ProjectType

            .QualityLevel = dummy.QualityLevel
            .ServiceStaff = dummy.ServiceStaff
            .ServiceWage = dummy.ServiceWage
            .Spa = dummy.Spa
            .Spacing = dummy.Spacing
            .SpaRating = dummy.SpaRating
            .STQ = dummy.STQ

            .ThemeLevel = dummy.ThemeLevel
            .TurnCompleted = dummy.TurnCompleted
            .TurnsLeft = dummy.TurnsLeft
            .TurnStarted = dummy.TurnStarted

            .Parade = dummy.Parade
            .Fireworks = dummy.Fireworks
            .WaterPageant = dummy.WaterPageant
            .LaserShow = dummy.LaserShow


            ' sCounter is an Integer while the setters take a Short, hence CShort. The bounds 52,
            ' 1000 and 50 must match StoreProject.
            For sCounter = 1 To 52

                .SetProjectCosts_Advertising(dummy.ProjectCosts_Advertising(sCounter), CShort(sCounter))
                .SetProjectCosts_GenStaff(dummy.ProjectCosts_GenStaff(sCounter), CShort(sCounter))
                .SetProjectCosts_Maint(dummy.ProjectCosts_Maint(sCounter), CShort(sCounter))
                .SetProjectCosts_OpHours(dummy.ProjectCosts_OpHours(sCounter), CShort(sCounter))
                .SetProjectCosts_Ops(dummy.ProjectCosts_Ops(sCounter), CShort(sCounter))
                .SetProjectCosts_Service(dummy.ProjectCosts_Service(sCounter), CShort(sCounter))

                .SetProjectRev_Guests(dummy.ProjectRev_Guests(sCounter), CShort(sCounter))
                .SetProjectRev_Sales(dummy.ProjectRev_Sales(sCounter), CShort(sCounter))
                .SetProjectCapacity(dummy.ProjectCapacity(sCounter), CShort(sCounter))

            Next sCounter

            For sCounter = 1 To 1000

                .SetAttractionID(dummy.AttractionID(sCounter), CShort(sCounter))

            Next sCounter

            For sCounter = 1 To 50

                .SetZoneName(dummy.ZoneName(sCounter), CShort(sCounter))

            Next sCounter

        End With

        ProjectList.Add(objProject)


    End Sub
    ''' <summary>Here the Attraction object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the Individual attraction object</remarks>
    Public Sub GetAttraction()
        Dim iCounter As Short
        Dim temp As Attraction_Input
        Dim dummy As Attraction_Input 'the main variable.
        Dim objAttraction As clsAttraction
        objAttraction = New clsAttraction

        FileGet(1, temp)
        dummy = temp


        With objAttraction


            .AttractionX = dummy.AttractionX
            .AttractionY = dummy.AttractionY
            .AttractionCapacity = dummy.AttractionCapacity
            .AttractionCost = dummy.AttractionCost
            .AttractionID = dummy.AttractionID
            .SetAttractionName(dummy.AttractionName)
            .SetAttractionPhoto(dummy.AttractionPhoto)
            .AttractionOwner = dummy.AttractionOwner
            .AttractionPrice = dummy.AttractionPrice
            .AttractionTheme = dummy.AttractionTheme
            .AttractionThrill = dummy.AttractionThrill
            .AttractionType = dummy.AttractionType
            .AttractionValue = dummy.AttractionValue
            .DailyUsesLeft = dummy.DailyUsesLeft
            .SetDescription(dummy.Description)
            .HasCharacters = dummy.HasCharacters
            .HasPerformers = dummy.HasPerformers
            .InProject = dummy.InProject
            .LandUsed = dummy.LandUsed
            .LTQ = dummy.LTQ
            .QualityLevel = dummy.QualityLevel
            .STQ = dummy.STQ
            .Refurb = dummy.Refurb
            .Repair = dummy.Repair
            .RideID = dummy.RideID
            .ThemeLevel = dummy.ThemeLevel
            .TurnCompleted = dummy.TurnCompleted
            .TurnsLeft = dummy.TurnsLeft
            .TurnStarted = dummy.TurnStarted
            .ZoneID = dummy.ZoneID


            ' The bound of 52 must match StoreAttraction.
            For iCounter = 1 To 52
                .SetAttractionCosts_COGS(dummy.AttractionCosts_COGS(iCounter), iCounter)
                .SetAttractionCosts_Staff(dummy.AttractionCosts_Staff(iCounter), iCounter)
                .SetAttractionRev_Guests(dummy.AttractionRev_Guests(iCounter), iCounter)
                .SetAttractionRev_Sales(dummy.AttractionRev_Sales(iCounter), iCounter)
            Next iCounter

        End With

        AttractionList.Add(objAttraction)


    End Sub
    ''' <summary>Here the Transaction object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the individual Transactions</remarks>
    Public Sub GetTransaction()

        Dim temp As Transaction_Input
        Dim dummy As Transaction_Input 'the main variable.
        Dim objTransaction As clsTransaction
        objTransaction = New clsTransaction

        FileGet(1, temp)
        dummy = temp

        With objTransaction

            .SetAction(dummy.Action)
            .CompanyID = dummy.CompanyID
            .GameWeek = dummy.GameWeek
            .GameYear = dummy.GameYear

        End With

        TransactionList.Add(objTransaction)

    End Sub
    ''' <summary>Here the Ride object is being extracted out of Binary data.</summary>
    ''' <remarks>This function retrieves specific information regarding the Individual Rides</remarks>
    Public Sub GetRide()

        Dim temp As Ride_Input
        Dim dummy As Ride_Input 'the main variable.
        Dim objRide As clsRide
        objRide = New clsRide

        FileGet(1, temp)
        dummy = temp

        With objRide

            .Capacity = dummy.Capacity
            .Cost = dummy.Cost
            .SetDescription(dummy.Description)
            .LandSize = dummy.LandSize
            .RideCat = dummy.RideCat
            .RideID = dummy.RideID
            .SetRideName(dummy.RideName)
            .ThrillLevel = dummy.ThrillLevel

        End With

        RideList.Add(objRide)

    End Sub
    ''' <summary>This is called from user prompt to store the game binary to a .ws file.</summary>
    ''' <param name="sFile">Full path to the file being loaded</param>
    ''' <remarks>As of v1.x the file saves are split into a .pwf file and multiple .pyr files per project.</remarks>
    Public Sub StoreBinary(ByVal sFile As String)


        ' This sub will read in all the structure arrays and 
        ' dump them into a binary file...


        Dim sTemp As String
        Dim filespec As String
        Dim path As String

        '-show progress form
        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 7
            iIncrements = 0
        End With

        frmPopup.labMessage.Text = "Saving Game..."
        PSDoevents()

        '-check for .pwf (binary) to save
        sTemp = Dir(sFile)

        ' Binary mode writes over an existing file without shortening it, so a shorter save would
        ' keep old bytes past its new end. Deleting the file first prevents that. The copy in
        ' backup.pwf is removed only after the career folder has been updated.
        If sTemp <> "" Then

            '-make backup copy of binary save
            FileCopy(sFile, My.Application.Info.DirectoryPath & "\saves\backup.pwf")

            '-delete .pwf (binary) save
            Kill(sFile)

        End If

        ' lCounter is a Short and is passed on as the list index, so each list may hold at most
        ' 32767 items before the loop raises an overflow error.
        Dim lCounter As Short
        'Prepare the Binary File.
        FileOpen(1, sFile, OpenMode.Binary, OpenAccess.Write)

        '1. Config
        Call StoreConfig()
        ' Sections are written in the same order GetBinary reads them: config, companies, game
        ' file, projects, attractions, transactions, rides.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '2. Companies
        For lCounter = 1 To CompanyList.Count
            'all records will stay at fixed length to ensure their proper position
            'when read back in.
            Call StoreCompany(lCounter)
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '3. GameFile
        Call StoreGameFile()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '4. Projects
        For lCounter = 1 To ProjectList.Count
            'all records will stay at fixed length to ensure their proper position
            'when read back in.
            Call StoreProject(lCounter)
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '5. Attractions
        For lCounter = 1 To AttractionList.Count
            'all records will stay at fixed length to ensure their proper position
            'when read back in.
            Call StoreAttraction(lCounter)
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '6. Transactions
        For lCounter = 1 To TransactionList.Count
            'all records will stay at fixed length to ensure their proper position
            'when read back in.
            Call StoreTransaction(lCounter)
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        '7. Rides
        For lCounter = 1 To RideList.Count
            'all records will stay at fixed length to ensure their proper position
            'when read back in.
            Call StoreRide(lCounter)
        Next lCounter
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'close the file
        FileClose(1)

        '-delete the existing career file
        Kill(My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\career.pwf")

        '-copy the newly minted career.pwf to the proper folder
        FileCopy(My.Application.Info.DirectoryPath & "\saves\working.pwf", My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\career.pwf")

        '-check if backup .pwf exists
        If fileExists(My.Application.Info.DirectoryPath & "\saves\backup.pwf") = True Then

            '- delete backup file
            Kill(My.Application.Info.DirectoryPath & "\saves\backup.pwf")

        End If

        '-only delete PyR files if there is a saved game in that folder
        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\*.pyr") = True Then
            '-delete the existing .pyr files
            Kill(My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\*.pyr")
        End If

        ' By now career.pwf in the career folder has been replaced from working.pwf, so that copy
        ' reflects this save only when sFile is the working file. The Kill of career.pwf above
        ' raises an error if the career folder has none, so the folder must already hold one. The
        ' old .pyr files there were removed above, so after this loop the folder holds exactly the
        ' .pyr files now in the saves folder.
        filespec = "*.pyr"
        path = My.Application.Info.DirectoryPath & "\saves\"
        sTemp = Dir(path & filespec)
        Do Until sTemp = ""
            '-copy only .pyr files that are newly minted
            FileCopy(path & sTemp, My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & "\" & sTemp)
            sTemp = Dir()
        Loop

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        frmPopup.Close()


    End Sub
    ''' <summary>Here the File object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreConfig()

        ' The counts are taken from the lists at save time and written as the header. GetBinary
        ' reads exactly that many records of each kind, so the lists must not change between this
        ' header and the record loops in StoreBinary.
        Dim dummy As Config_Input

        '-array placement in the binary output array.
        dummy.iAttractions = AttractionList.Count()
        dummy.iCompanies = CompanyList.Count()
        dummy.iProjects = ProjectList.Count()
        dummy.iTransactions = TransactionList.Count()
        dummy.iRides = RideList.Count()

        'Write the available header
        FilePut(1, dummy)
    End Sub

    ''' <summary>Here the Company object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreCompany(ByVal iIndex As Short)

        Dim dummy As Company_Input 'the main variable.

        ' The reader assumes every Company_Input takes the same number of bytes, so the record has
        ' to be at its full size before it is filled and written.
        dummy.Initialize()     'must initialize this structure.

        Dim objCompany As clsCompany
        objCompany = CompanyList.Item(iIndex)

        With objCompany
            dummy.CompanyID = .CompanyID
            dummy.IntExpense = .IntExpense
            dummy.IsHuman = .IsHuman
            dummy.LandCost = .LandCost
            dummy.LOCAvail = .LOCAvail
            dummy.Money = .Money
            dummy.NewAttractionCost = .NewAttractionCost
            dummy.LandOwned = .LandOwned

            dummy.BuildAgr = .BuildAgr
            dummy.FinanceAgr = .FinanceAgr
            dummy.ParkBalance = .ParkBalance
            dummy.ProjectInt = .ProjectInt
            dummy.RideBalance = .RideBalance
            dummy.RefurbCost = .RefurbCost
            dummy.RnDCost = .RnDCost
            dummy.ThemePref = .ThemePref
            dummy.SkillSetting = .SkillSetting
            dummy.Points = .Points

            dummy.Goal_NewAttraction = .Goal_NewAttraction
            dummy.Goal_NewRestaurant = .Goal_NewRestaurant
            dummy.Goal_NewStore = .Goal_NewStore
            dummy.Goal_ParkVisitors = .Goal_ParkVisitors
            dummy.Goal_RnD = .Goal_RnD

            dummy.CompanyLogo = .GetCompanyLogo()
            dummy.CompanyName = .GetCompanyName()
            dummy.CompanyPassword = .GetCompanyPassword()

            ' Bounds of 1 to 1000 must match GetCompany.
            For iCounter As Short = 1 To 1000

                dummy.RideRnDLevel(iCounter) = .GetRideRnDLevel(iCounter)
                dummy.RnDWeeksLeft(iCounter) = .GetRnDWeeksLeft(iCounter)

            Next iCounter


        End With

        '-rewrite the output
        FilePut(1, dummy)

    End Sub

    ''' <summary>Here the Game object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreGameFile()

        Dim iCounter As Short
        Dim dummy As GameFile_Input 'the main variable.
        ' As with the other records, the full fixed size is needed so that the projects that
        ' follow start where GetBinary expects.
        dummy.Initialize()

        With GameFile

            ' EndSetting is narrowed to a Short here, so its value has to lie between -32768 and
            ' 32767 or the conversion raises an overflow error.
            dummy.EndSetting = CShort(.EndSetting)
            dummy.GameWeek = .GameWeek
            dummy.GameYear = .GameYear
            dummy.IsMPHot = .IsMPHot
            dummy.IsMPReg = .IsMPReg
            dummy.LandCost = .LandCost
            dummy.MaintAvg = .MaintAvg
            dummy.MaxVisitors = .MaxVisitors
            dummy.MinWage_Maint = .MinWage_Maint
            dummy.MinWage_Serv = .MinWage_Serv
            dummy.ServAvg = .ServAvg
            dummy.SaveName = .GetSaveName()
            dummy.TurnNum = .TurnNum
            dummy.TurnSpeed = .TurnSpeed
            dummy.MasterPassword = .GetMasterPassword()

            dummy.FTPPassword = .GetFTPPassword()
            dummy.FTPSite = .GetFTPSite()
            dummy.FTPUser = .GetFTPUser()

            ' Each loop bound here (52, 10, 7, 3, 6) must equal the matching one in GetGameFile.
            For iCounter = 1 To 52

                dummy.Attendance(iCounter) = .GetAttendance(iCounter)

            Next iCounter

            For iCounter = 1 To 10
                dummy.PartyLevels(iCounter) = .GetPartyLevels(iCounter)
            Next iCounter

            For iCounter = 1 To 7
                dummy.ThrillLevels(iCounter) = .GetThrillLevels(iCounter)
            Next iCounter

            For iCounter = 1 To 3
                dummy.TimeLevels(iCounter) = .GetTimeLevels(iCounter)
            Next iCounter

            For iCounter = 1 To 6
                dummy.WealthLevels(iCounter) = .GetWealthLevels(iCounter)
            Next iCounter

        End With

        FilePut(1, dummy)

    End Sub
    ''' <summary>Here the Project object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreProject(ByVal iIndex As Short)

        Dim iCounter As Short

        Dim dummy As Project_Input 'the main variable.
        ' Initialized so the record has its full fixed size. The 52, 1000 and 50 bounds below must
        ' match GetProject.
        dummy.Initialize() 'initialize the structures


        Dim objProject As clsProject
        objProject = ProjectList.Item(iIndex)

        With objProject

            dummy.AdvWeek = .AdvWeek
            dummy.Arcade = .Arcade

            dummy.AutoManage = .AutoManage
            dummy.Capacity = .Capacity
            dummy.CleanDays = .CleanDays
            dummy.CleanPoints = .CleanPoints
            dummy.DeluxePool = .DeluxePool

            dummy.HoursOpen = .HoursOpen
            dummy.LandAvail = .LandAvail
            dummy.LandOwned = .LandOwned
            dummy.LandUsed = .LandUsed
            dummy.LTQ = .LTQ
            dummy.MaintStaff = .MaintStaff
            dummy.MaintWage = .MaintWage

            dummy.NumRooms = .NumRooms
            dummy.PoolSF = .PoolSF
            dummy.Price = .Price
            dummy.ProjectBG = .GetProjectBG()
            dummy.ProjectCost = .ProjectCost
            dummy.ProjectID = .ProjectID
            dummy.ProjectName = .GetProjectName()

            dummy.ProjectOwner = .ProjectOwner
            dummy.ProjectType = .ProjectType

            dummy.QualityLevel = .QualityLevel
            dummy.ServiceStaff = .ServiceStaff
            dummy.ServiceWage = .ServiceWage
            dummy.Spa = .Spa
            dummy.Spacing = .Spacing
            dummy.SpaRating = .SpaRating
            dummy.STQ = .STQ

            dummy.ThemeLevel = .ThemeLevel
            dummy.TurnCompleted = .TurnCompleted
            dummy.TurnsLeft = .TurnsLeft
            dummy.TurnStarted = .TurnStarted

            dummy.Parade = .Parade
            dummy.Fireworks = .Fireworks
            dummy.WaterPageant = .WaterPageant
            dummy.LaserShow = .LaserShow

            For iCounter = 1 To 52

                dummy.ProjectCosts_Advertising(iCounter) = .GetProjectCosts_Advertising(iCounter)
                dummy.ProjectCosts_GenStaff(iCounter) = .GetProjectCosts_GenStaff(iCounter)
                dummy.ProjectCosts_Maint(iCounter) = .GetProjectCosts_Maint(iCounter)
                dummy.ProjectCosts_OpHours(iCounter) = .GetProjectCosts_OpHours(iCounter)
                dummy.ProjectCosts_Ops(iCounter) = .GetProjectCosts_Ops(iCounter)
                dummy.ProjectCosts_Service(iCounter) = .GetProjectCosts_Service(iCounter)

                dummy.ProjectRev_Guests(iCounter) = .GetProjectRev_Guests(iCounter)
                dummy.ProjectRev_Sales(iCounter) = .GetProjectRev_Sales(iCounter)
                dummy.ProjectCapacity(iCounter) = .GetProjectCapacity(iCounter)

            Next iCounter

            For iCounter = 1 To 1000

                dummy.AttractionID(iCounter) = .GetAttractionID(iCounter)

            Next iCounter

            For iCounter = 1 To 50

                dummy.ZoneName(iCounter) = .GetZoneName(iCounter)

            Next iCounter

        End With


        FilePut(1, dummy)

    End Sub

    ''' <summary>Here the Attraction object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreAttraction(ByVal iIndex As Short)

        Dim iCounter As Short
        Dim dummy As Attraction_Input 'the main variable.
        ' Initialized so the record has its full fixed size. The bound of 52 below must match
        ' GetAttraction.
        dummy.Initialize()

        Dim objAttraction As clsAttraction
        objAttraction = AttractionList.Item(iIndex)  'must pull object from list at this point.

        With objAttraction

            dummy.AttractionX = .AttractionX
            dummy.AttractionY = .AttractionY
            dummy.AttractionCapacity = .AttractionCapacity
            dummy.AttractionCost = .AttractionCost
            ' AttractionID is narrowed to a Short, so it must lie between -32768 and 32767 or the
            ' conversion raises an overflow error.
            dummy.AttractionID = CShort(.AttractionID)
            dummy.AttractionName = .GetAttractionName()

            dummy.AttractionPhoto = .GetAttractionPhoto()
            dummy.AttractionOwner = .AttractionOwner

            dummy.AttractionPrice = .AttractionPrice
            dummy.AttractionTheme = .AttractionTheme
            dummy.AttractionThrill = .AttractionThrill
            dummy.AttractionType = .AttractionType
            dummy.AttractionValue = .AttractionValue
            dummy.DailyUsesLeft = .DailyUsesLeft
            dummy.Description = .GetDescription()

            dummy.HasCharacters = .HasCharacters
            dummy.HasPerformers = .HasPerformers
            dummy.InProject = .InProject
            dummy.LandUsed = .LandUsed
            dummy.LTQ = .LTQ
            dummy.QualityLevel = .QualityLevel
            dummy.STQ = .STQ
            dummy.Refurb = .Refurb
            dummy.Repair = .Repair
            dummy.RideID = .RideID

            dummy.ThemeLevel = .ThemeLevel
            dummy.TurnCompleted = .TurnCompleted
            dummy.TurnsLeft = .TurnsLeft
            dummy.TurnStarted = .TurnStarted
            dummy.ZoneID = .ZoneID

            For iCounter = 1 To 52

                dummy.AttractionCosts_COGS(iCounter) = .GetAttractionCosts_COGS(iCounter)
                dummy.AttractionCosts_Staff(iCounter) = .GetAttractionCosts_Staff(iCounter)
                dummy.AttractionRev_Guests(iCounter) = .GetAttractionRev_Guests(iCounter)
                dummy.AttractionRev_Sales(iCounter) = .GetAttractionRev_Sales(iCounter)

            Next iCounter

        End With


        'now write out the data

        FilePut(1, dummy)


    End Sub
    ''' <summary>Here the Transaction object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreTransaction(ByVal iIndex As Short)

        Dim dummy As Transaction_Input 'the main variable.

        Dim objTransaction As clsTransaction
        ' iIndex runs from 1 to TransactionList.Count, as passed from StoreBinary's loop.
        objTransaction = TransactionList.Item(iIndex)  'must pull object from list at this point.

        With objTransaction
            dummy.Action = .GetAction()
            dummy.CompanyID = .CompanyID
            dummy.GameWeek = .GameWeek
            dummy.GameYear = .GameYear
        End With

        'now write out the data

        FilePut(1, dummy)

    End Sub
    ''' <summary>Here the Ride object is being extracted out of program and being turned into Binary data.</summary>
    ''' <remarks></remarks>
    Public Sub StoreRide(ByVal iIndex As Short)

        Dim dummy As Ride_Input 'the main variable.

        Dim objRide As clsRide
        ' iIndex runs from 1 to RideList.Count, as passed from StoreBinary's loop.
        objRide = RideList.Item(iIndex)  'must pull object from list at this point.

        With objRide
            dummy.Capacity = .Capacity
            dummy.Cost = .Cost
            dummy.Description = .GetDescription()
            dummy.LandSize = .LandSize
            dummy.RideCat = .RideCat
            dummy.RideID = .RideID
            dummy.RideName = .GetRideName()
            dummy.ThrillLevel = .ThrillLevel
        End With

        'now write out the data

        FilePut(1, dummy)
    End Sub

End Module
