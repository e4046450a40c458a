' Holds program-wide state shared by every form: flags, counters, ticker text arrays and single
' instances of the engine, configuration, game file and each entity list. Helper routines decide
' which side widgets fit in the window height and then open, refresh or close them, and they close
' working forms while keeping the fixed shell forms. Lookup helpers turn numeric codes and week
' numbers into display text, returning an empty string or an empty month for codes outside their
' range. GetShowCosts reads the shared ProjectList, so a project must already be in that list
' before its costs are requested.
#Region "Imports"

Imports System.Runtime.InteropServices
Imports DAO

#End Region

Module modGlobal

#Region "Constants"

    Public g_iSound As Short
    Public g_iPopUpState As Short

    Public iProgress As Long
    Public iIncrements As Long
    Public iProgress2 As Short
    Public iIncrements2 As Short

    Public g_iMapQuad As Short
    Public bCanQuit As Boolean
    Public IsDemo As Boolean

    Public TickerTop As Short

    Public bWidget_GameLeaders As Boolean
    Public bWidget_Tips As Boolean
    Public bWidget_Crowd As Boolean

    Public FormsAreClosing As Boolean
    Public PlayerLoaded As Short
    Public CompanyLoaded As Short

    Public EmailSoundPlay As Boolean

    Public TickerIndex As Short
    Public TickerCount As Short
#End Region

#Region "Objects"

    ''' <summary>
    ''' Every form reads these same instances through the module. Assigning a new object to one of
    ''' them changes what all callers see from then on.
    ''' </summary>
    Public SimWeek As New CGameEngine

    ''' <summary>
    ''' A single shared generator lets successive calls continue one random sequence instead of
    ''' creating new generators that could repeat values.
    ''' </summary>
    Public RandomClass As New Random

    Friend DAODBEngine_definst As New DAO.DBEngine

    Public Config As New clsConfig

    Public AttractionList As New clsAttractionList
    Public CompanyList As New clsCompanyList
    Public GameFile As New clsGameFile
    Public ProjectList As New clsProjectList
    Public TransactionList As New clsTransactionList
    Public RideList As New clsRideList
    Public CustomerList As New clsCustomerList
    

    ''' <summary>
    ''' Each array has 11 slots, indexes 0 to 10, because a Visual Basic array bound gives the
    ''' highest index rather than the length.
    ''' </summary>
    Public TickerList1(10) As String
    Public TickerList2(10) As String
    Public TickerList3(10) As String
    Public TickerList4(10) As String

#End Region

#Region "Declares"

    ''' <summary>
    ''' Binds the Windows Sleep function in kernel32. The empty Sub body is normal for a DllImport
    ''' declaration, because the runtime sends each call to the native function and pauses the
    ''' calling thread for the given number of milliseconds.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="Sleep", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
    Public Sub Sleep(ByVal dwMilliseconds As Integer)
    End Sub

#End Region

#Region "General Code"

    ''' <summary>
    ''' Gives up the thread for about 1 ms and then processes pending window messages. Long loops
    ''' can call it so the UI keeps painting and taking input between steps.
    ''' </summary>
    Public Sub PSDoevents()

        Sleep(1)
        Application.DoEvents()

    End Sub

    Public Sub DisplayWidgets()

        Dim iCount As Short
        Dim iHeight As Short
        Dim bCrowdOpen As Boolean
        Dim bTipsOpen As Boolean
        Dim bLeadersOpen As Boolean
        Dim iUBound As Short

        ' While forms are shutting down, the routine touches no widget forms, so a widget is not
        ' reopened during close.
        If FormsAreClosing = True Then
            Exit Sub
        End If

        ' Finds the vertical space left beside the fixed bars. For example, a 1200 background with
        ' a 100 top bar and a 100 power bar gives 1200-100-100-595 = 405.
        iHeight = CShort(frmBackground.Height - frmTopBar.Height - frmPowerBar.Height - 595)

        ' Space goes to widgets in a fixed priority: leaders need 130, then tips 50, then crowd
        ' 50, each taking its share from what remains. With 405, all three fit and 175 is left
        ' over. With 150, only leaders fit, because 20 remains after it.
        If iHeight >= 130 Then
            bWidget_GameLeaders = True
            iHeight -= 130
        Else
            bWidget_GameLeaders = False
        End If

        If iHeight >= 50 Then
            bWidget_Tips = True
            iHeight -= 50
        Else
            bWidget_Tips = False
        End If

        If iHeight >= 50 Then
            bWidget_Crowd = True
            iHeight -= 50
        Else
            bWidget_Crowd = False
        End If

        bCrowdOpen = False
        bTipsOpen = False
        bLeadersOpen = False

        ' OpenForms is zero-based, so the loop runs 1 to Count and subtracts 1 from each index;
        ' with no forms open the loop body never runs.
        iUBound = CShort(My.Application.OpenForms.Count)

        For iCount = 1 To iUBound

            If My.Application.OpenForms.Item(iCount - 1).Name = "frmWidgetCrowd" Then
                bCrowdOpen = True
            ElseIf My.Application.OpenForms.Item(iCount - 1).Name = "frmWidgetTips" Then
                bTipsOpen = True
            ElseIf My.Application.OpenForms.Item(iCount - 1).Name = "frmWidgetGameLeaders" Then
                bLeadersOpen = True
            End If

        Next iCount

        ' A widget that fits and is not yet open is created through SetupWidget, and one already
        ' open is only refreshed. A widget that no longer fits is closed if it is open. This lets
        ' the routine be called again after each resize.
        If bWidget_Tips = True Then
            If bTipsOpen = False Then
                frmWidgetTips.SetupWidget()
            Else
                frmWidgetTips.UpdateWidget_Tips()
            End If
        Else
            If bTipsOpen = True Then
                frmWidgetTips.Close()
            End If
        End If

        If bWidget_Crowd = True Then
            If bCrowdOpen = False Then
                frmWidgetCrowd.SetupWidget()
            Else
                frmWidgetCrowd.UpdateWidget_Crowd()
            End If
        Else
            If bCrowdOpen = True Then
                frmWidgetCrowd.Close()
            End If
        End If

        If bWidget_GameLeaders = True Then
            If bLeadersOpen = False Then
                frmWidgetGameLeaders.SetupWidget()
            Else
                frmWidgetGameLeaders.UpdateWidget_GameLeaders()
            End If
        Else
            If bLeadersOpen = True Then
                frmWidgetGameLeaders.Close()
            End If
        End If

    End Sub

    Public Function fileExists(ByVal strFullPath As String) As Boolean

        ' An empty path gives False without calling Dir. Otherwise, Dir returns the matched file
        ' name or an empty string, so a non-zero length means a match was found.
        If (strFullPath <> vbNullString) Then
            fileExists = (Len(Dir(strFullPath, FileAttribute.Normal)) <> 0)
        Else
            fileExists = False
        End If

    End Function


    ''' <summary>
    ''' Closes every open form except the permanent shell forms and the form named in sName, which
    ''' stays open. Calling it with no argument keeps only the shell forms.
    ''' </summary>
    Public Sub UnloadActiveForms(Optional ByRef sName As String = "")

        Dim iCount As Short

        If sName <> "frmMainMenu" Then
            ' The loop walks backward because closing a form removes it from OpenForms; going
            ' forward would shift the remaining forms into indexes already visited and skip some.
            For iCount = My.Application.OpenForms.Count To 1 Step -1
                If (My.Application.OpenForms.Item(iCount - 1).Name <> "frmBackground") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmTopBar") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmMainMenu") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmPowerBar") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmHome") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmWidgetCrowd") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmWidgetTips") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmWidgetGameLeaders") And (My.Application.OpenForms.Item(iCount - 1).Name <> sName) Then
                    My.Application.OpenForms.Item(iCount - 1).Close()
                End If
            Next

            ' The home form's info timer is stopped whenever home is not the form being kept, so
            ' it does not keep running while another screen is shown.
            If sName <> "frmHome" Then
                frmHome.InfoTimer.Enabled = False
            End If
        Else
            ' When the main menu is the form being kept, home and the three widget forms are also
            ' closed. Only the background, top bar, power bar and main menu remain.
            For iCount = My.Application.OpenForms.Count To 1 Step -1
                If (My.Application.OpenForms.Item(iCount - 1).Name <> "frmBackground") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmTopBar") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmMainMenu") And (My.Application.OpenForms.Item(iCount - 1).Name <> "frmPowerBar") And (My.Application.OpenForms.Item(iCount - 1).Name <> sName) Then
                    My.Application.OpenForms.Item(iCount - 1).Close()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Codes 1 to 30 map to cuisine names. Any other code, including 0 or a negative value, returns
    ''' an empty string.
    ''' </summary>
    Public Function GetFoodType(ByVal iType As Short) As String

        GetFoodType = ""

        If iType = 1 Then
            GetFoodType = "American"
        ElseIf iType = 2 Then
            GetFoodType = "American-Southern"
        ElseIf iType = 3 Then
            GetFoodType = "African"
        ElseIf iType = 4 Then
            GetFoodType = "Asian"
        ElseIf iType = 5 Then
            GetFoodType = "BBQ"
        ElseIf iType = 6 Then
            GetFoodType = "British"
        ElseIf iType = 7 Then
            GetFoodType = "Cajun/Creole"
        ElseIf iType = 8 Then
            GetFoodType = "Californian"
        ElseIf iType = 9 Then
            GetFoodType = "Caribbean"
        ElseIf iType = 10 Then
            GetFoodType = "Chinese"
        ElseIf iType = 11 Then
            GetFoodType = "French"
        ElseIf iType = 12 Then
            GetFoodType = "German"
        ElseIf iType = 13 Then
            GetFoodType = "Greek"
        ElseIf iType = 14 Then
            GetFoodType = "Irish"
        ElseIf iType = 15 Then
            GetFoodType = "Italian"
        ElseIf iType = 16 Then
            GetFoodType = "Indian"
        ElseIf iType = 17 Then
            GetFoodType = "Jewish"
        ElseIf iType = 18 Then
            GetFoodType = "Japanese"
        ElseIf iType = 19 Then
            GetFoodType = "Latin American/Cuban"
        ElseIf iType = 20 Then
            GetFoodType = "Mediterranean"
        ElseIf iType = 21 Then
            GetFoodType = "Mexican"
        ElseIf iType = 22 Then
            GetFoodType = "Pacific Northwest"
        ElseIf iType = 23 Then
            GetFoodType = "Polish"
        ElseIf iType = 24 Then
            GetFoodType = "Polynesian"
        ElseIf iType = 25 Then
            GetFoodType = "Scandinavian"
        ElseIf iType = 26 Then
            GetFoodType = "Seafood"
        ElseIf iType = 27 Then
            GetFoodType = "Spanish"
        ElseIf iType = 28 Then
            GetFoodType = "Steakhouse"
        ElseIf iType = 29 Then
            GetFoodType = "Russian"
        ElseIf iType = 30 Then
            GetFoodType = "Vegetarian"
        End If

    End Function

    ''' <summary>
    ''' No return type is declared, so this and the similar lookups below return an Object holding a
    ''' String. Codes outside 1 to 7 give an empty string.
    ''' </summary>
    Public Function GetStoreType(ByVal iType As Short)

        GetStoreType = ""

        If iType = 1 Then
            GetStoreType = "General"
        ElseIf iType = 2 Then
            GetStoreType = "Clothing"
        ElseIf iType = 3 Then
            GetStoreType = "Souvenir"
        ElseIf iType = 4 Then
            GetStoreType = "Jewlery"
        ElseIf iType = 5 Then
            GetStoreType = "Kids"
        ElseIf iType = 6 Then
            GetStoreType = "Artwork"
        ElseIf iType = 7 Then
            GetStoreType = "Market"
        End If

    End Function

    Public Function GetShowType(ByVal iType As Short)

        GetShowType = ""

        If iType = 1 Then
            GetShowType = "Musical"
        ElseIf iType = 2 Then
            GetShowType = "Comedy"
        ElseIf iType = 3 Then
            GetShowType = "Stunt"
        ElseIf iType = 4 Then
            GetShowType = "Circus"
        ElseIf iType = 5 Then
            GetShowType = "Animal"
        ElseIf iType = 6 Then
            GetShowType = "Karaoke"
        ElseIf iType = 7 Then
            GetShowType = "Dance"
        End If

    End Function
    Public Function GetClubType(ByVal iType As Short)

        GetClubType = ""

        If iType = 1 Then
            GetClubType = "Rock 'n' Roll"
        ElseIf iType = 2 Then
            GetClubType = "Hip Hop"
        ElseIf iType = 3 Then
            GetClubType = "R&B/Jazz"
        ElseIf iType = 4 Then
            GetClubType = "Disco"
        ElseIf iType = 5 Then
            GetClubType = "80s"
        ElseIf iType = 6 Then
            GetClubType = "Techno"
        ElseIf iType = 7 Then
            GetClubType = "Country/Western"
        ElseIf iType = 8 Then
            GetClubType = "Top 40"
        End If

    End Function

    Public Function GetDarkType(ByVal iType As Short)

        GetDarkType = ""

        If iType = 1 Then
            GetDarkType = "Agriculture"
        ElseIf iType = 2 Then
            GetDarkType = "Cartoon"
        ElseIf iType = 3 Then
            GetDarkType = "Communication"
        ElseIf iType = 4 Then
            GetDarkType = "Culture"
        ElseIf iType = 5 Then
            GetDarkType = "Dinosaurs"
        ElseIf iType = 6 Then
            GetDarkType = "Energy"
        ElseIf iType = 7 Then
            GetDarkType = "Entertainment"
        ElseIf iType = 8 Then
            GetDarkType = "Flight"
        ElseIf iType = 9 Then
            GetDarkType = "Future"
        ElseIf iType = 10 Then
            GetDarkType = "Haunted House"
        ElseIf iType = 11 Then
            GetDarkType = "History"
        ElseIf iType = 12 Then
            GetDarkType = "Imagination"
        ElseIf iType = 13 Then
            GetDarkType = "Jungle"
        ElseIf iType = 14 Then
            GetDarkType = "Land"
        ElseIf iType = 15 Then
            GetDarkType = "Movie"
        ElseIf iType = 16 Then
            GetDarkType = "Mythology"
        ElseIf iType = 17 Then
            GetDarkType = "Pirates"
        ElseIf iType = 18 Then
            GetDarkType = "Sea"
        ElseIf iType = 19 Then
            GetDarkType = "Science"
        ElseIf iType = 20 Then
            GetDarkType = "Space"
        ElseIf iType = 21 Then
            GetDarkType = "Storybook"
        ElseIf iType = 22 Then
            GetDarkType = "Transportation"
        ElseIf iType = 23 Then
            GetDarkType = "Toys"
        ElseIf iType = 24 Then
            GetDarkType = "Weather"
        ElseIf iType = 25 Then
            GetDarkType = "Wild West"
        End If

    End Function


    Public Function GetWalkShow(ByVal iType As Short)

        GetWalkShow = ""

        If iType = 1 Then
            GetWalkShow = "Iconic Building"
        ElseIf iType = 2 Then
            GetWalkShow = "Historical Display"
        ElseIf iType = 3 Then
            GetWalkShow = "Art Gallery"
        ElseIf iType = 4 Then
            GetWalkShow = "Educational Display"
        End If

    End Function
    Public Function GetHandsShow(ByVal iType As Short)

        GetHandsShow = ""

        If iType = 1 Then
            GetHandsShow = "Shooting Gallery"
        ElseIf iType = 2 Then
            GetHandsShow = "Video Game Arcade"
        ElseIf iType = 3 Then
            GetHandsShow = "Interactive Game"
        ElseIf iType = 4 Then
            GetHandsShow = "Virtual Reality"
        ElseIf iType = 5 Then
            GetHandsShow = "Carnival Booth"
        ElseIf iType = 6 Then
            GetHandsShow = "Scavenger Hunt"
        ElseIf iType = 7 Then
            GetHandsShow = "Playground"
        End If

    End Function
    Public Function GetCoasterType(ByVal iType As Short)

        GetCoasterType = ""

        If iType = 1 Then
            GetCoasterType = "Outdoor"
        ElseIf iType = 2 Then
            GetCoasterType = "Outdoor Twin"
        ElseIf iType = 3 Then
            GetCoasterType = "Indoor/Enclosed"
        ElseIf iType = 4 Then
            GetCoasterType = "Indoor/Enclosed Twin"
        End If

    End Function

    ''' <summary>
    ''' Each enabled show adds QualityLevel times a fixed rate: fireworks 5000, parade 1000, laser
    ''' show 8000 and water pageant 15000. For example, QualityLevel 2 with fireworks and a laser
    ''' show gives 2*5000 + 2*8000 = 26000. The result comes back as an Object.
    ''' </summary>
    Public Function GetShowCosts(ByVal iProject As Short)

        Dim iShowCosts As Integer

        iShowCosts = 0

        ' The With block calls ProjectList.Item once and reads every flag from that one project,
        ' which is looked up by its 1-based position.
        With ProjectList.Item(iProject)

            If .Fireworks = True Then
                iShowCosts = iShowCosts + (.QualityLevel * 5000)
            End If
            If .Parade = True Then
                iShowCosts = iShowCosts + (.QualityLevel * 1000)
            End If
            If .LaserShow = True Then
                iShowCosts = iShowCosts + (.QualityLevel * 8000)
            End If
            If .WaterPageant = True Then
                iShowCosts = iShowCosts + (.QualityLevel * 15000)
            End If

        End With

        GetShowCosts = iShowCosts

    End Function

    ''' <summary>
    ''' Maps a 52-week year onto months of unequal week counts. January, February, April, June,
    ''' July, September, November and December have 4 weeks each, and March, May, August and October
    ''' have 5. For example, week 10 of year 3 gives "March 3". Weeks 0 or below count as January,
    ''' and weeks above 52 leave the month empty, giving a leading space before the year.
    ''' </summary>
    Public Function GetTransDate(ByVal iWeek As Short, ByVal iYear As Short) As String

        Dim sMonth As String

        sMonth = ""

        If iWeek <= 4 Then
            sMonth = "January"
        ElseIf iWeek <= 8 Then
            sMonth = "February"
        ElseIf iWeek <= 13 Then
            sMonth = "March"
        ElseIf iWeek <= 17 Then
            sMonth = "April"
        ElseIf iWeek <= 22 Then
            sMonth = "May"
        ElseIf iWeek <= 26 Then
            sMonth = "June"
        ElseIf iWeek <= 30 Then
            sMonth = "July"
        ElseIf iWeek <= 35 Then
            sMonth = "August"
        ElseIf iWeek <= 39 Then
            sMonth = "September"
        ElseIf iWeek <= 44 Then
            sMonth = "October"
        ElseIf iWeek <= 48 Then
            sMonth = "November"
        ElseIf iWeek <= 52 Then
            sMonth = "December"
        End If

        GetTransDate = sMonth & " " & iYear

    End Function

    ''' <summary>
    ''' Uses the same week boundaries as GetTransDate but writes three-letter capital month names.
    ''' For example, week 40 of year 2 gives "OCT 2".
    ''' </summary>
    Public Function GetEmailDate(ByVal iWeek As Short, ByVal iYear As Short) As String

        Dim sMonth As String

        sMonth = ""

        If iWeek <= 4 Then
            sMonth = "JAN"
        ElseIf iWeek <= 8 Then
            sMonth = "FEB"
        ElseIf iWeek <= 13 Then
            sMonth = "MAR"
        ElseIf iWeek <= 17 Then
            sMonth = "APR"
        ElseIf iWeek <= 22 Then
            sMonth = "MAY"
        ElseIf iWeek <= 26 Then
            sMonth = "JUN"
        ElseIf iWeek <= 30 Then
            sMonth = "JUL"
        ElseIf iWeek <= 35 Then
            sMonth = "AUG"
        ElseIf iWeek <= 39 Then
            sMonth = "SEP"
        ElseIf iWeek <= 44 Then
            sMonth = "OCT"
        ElseIf iWeek <= 48 Then
            sMonth = "NOV"
        ElseIf iWeek <= 52 Then
            sMonth = "DEC"
        End If

        GetEmailDate = sMonth & " " & iYear

    End Function

#End Region

End Module
