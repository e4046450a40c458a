''' <summary>
''' Gathers controls named as a shared prefix, an optional separator and a number, such as btn0 to
''' btn5 or lbl_0 to lbl_3, into arrays that act as control arrays. Each builder first scans the
''' direct children of a form or of panels for the highest numeric suffix. It then looks up every
''' index from 0 to that suffix by exact name, so an element's position equals its suffix and a
''' missing number leaves Nothing. The typed builders take the element type from the last control
''' found, and getMixedControlArray always uses Control.
''' </summary>
Public Class ControlArrayUtils

    ''-------------------------------------------------------------------------
    ''- A function to retrive the control array as on control
    ''--- iterate throught the form controls and then assign each control to
    ''--- the control arrays
    ''- ------------------------------------------------------------------------

    Public Shared Function getControlArray(ByVal frm As Form, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        ' The found controls are collected in index order, Nothing included, so position n of the
        ' result holds the control whose suffix is n.
        Dim aryControls As New ArrayList
        ' Starts as Control, so if no control is found the result is a Control array.
        Dim typControlArrayType As Type = GetType(Control)
        Dim ctrlCurControl As Control
        Dim iIndex As Int16
        ' Minus one means no numbered control has matched yet; if it stays so, both loops are
        ' skipped and the result is empty.
        Dim iMaxIndex As Int16 = -1
        Dim iLen As Int16
        Dim sSuffixVal As String
        Dim aryThisControl As Control
        ' Only the form's direct children are scanned, so a control inside a panel is not seen
        ' here; the panel builders cover that case.
        For Each ctrlCurControl In frm.Controls
            ' Lowercasing both sides makes the prefix test ignore case, and 0 means the name
            ' starts with prefix plus separator. For prefix btn with no separator, btnOK, btn3 and
            ' BTN12 all give 0, while okbtn1 gives 2 and is skipped.
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                ' The suffix is whatever follows prefix and separator: for btn12 it is 12, for
                ' btnOK it is OK, and for a name equal to the prefix it is empty.
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                ' This calls the class's own IsNumeric, which accepts digits only, so OK, an empty
                ' suffix, 1.5 and -2 are all passed over.
                If IsNumeric(sSuffixVal) Then
                    ' Keeps the largest suffix seen. With btn0, btn3 and btn12 present the maximum
                    ' becomes 12, and slots 1, 2 and 4 to 11 of the result will be Nothing.
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        If iMaxIndex > -1 Then
            ' Each index is looked up again by its exact name, so the order of the form's Controls
            ' collection never changes the order of the result.
            For iIndex = 0 To iMaxIndex
                aryThisControl = getcontrol(frm, controlName, iIndex, separator)
                ' The element type follows the last control that was found, so every control in
                ' one set must be assignable to that type for the typed copy below to work;
                ' getMixedControlArray serves sets of differing types.
                If aryThisControl IsNot Nothing Then typControlArrayType = aryThisControl.GetType
                ' Nothing is added as well, which keeps each later control at the position equal
                ' to its suffix.
                aryControls.Add(aryThisControl)
            Next
        End If

        ' ToArray copies the list into a new array of that element type, which a caller can cast
        ' to, for example, Button().
        Return aryControls.ToArray(typControlArrayType)

    End Function

    ''' <summary>
    ''' Runs the same two passes as getControlArray, but both the scan and the lookup use the
    ''' panel's direct children instead of the form's.
    ''' </summary>
    Public Shared Function getControlArrayPanel(ByVal frm As Form, ByVal panel As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim aryControls As New ArrayList
        Dim typControlArrayType As Type
        Dim ctrlCurControl As Control
        Dim iIndex As Int16
        Dim iMaxIndex As Int16 = -1
        Dim iLen As Int16
        Dim sSuffixVal As String
        Dim aryThisControl As Control
        For Each ctrlCurControl In panel.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        typControlArrayType = GetType(Control)

        If iMaxIndex > -1 Then
            For iIndex = 0 To iMaxIndex
                ' Lookup goes through getControlFromPanel, so a control with the right name that
                ' sits outside this panel is not found and leaves a Nothing slot.
                aryThisControl = getControlFromPanel(panel, controlName, iIndex, separator)
                If aryThisControl IsNot Nothing Then typControlArrayType = aryThisControl.GetType
                aryControls.Add(aryThisControl)
            Next
        End If

        Return aryControls.ToArray(typControlArrayType)

    End Function

    ''' <summary>
    ''' Builds one array from a set numbered across two panels, where panel1 holds the lower
    ''' numbers. With btn0 to btn3 in panel1 and btn4 to btn6 in panel2, the result has seven slots
    ''' in suffix order.
    ''' </summary>
    Public Shared Function getControlArrayTwoPanel(ByVal frm As Form, ByVal panel1 As Panel, ByVal panel2 As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim aryControls As New ArrayList
        Dim typControlArrayType As Type
        Dim ctrlCurControl As Control
        Dim iIndex As Int16
        Dim iIndex2 As Int16
        Dim iMaxIndex As Int16 = -1
        Dim iMaxIndex1 As Int16 = -1
        Dim iLen As Int16
        Dim sSuffixVal As String
        Dim aryThisControl1 As Control
        Dim aryThisControl2 As Control

        For Each ctrlCurControl In panel1.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        ' Saving the maximum after panel1's scan marks where panel1's range ends. The next scan
        ' continues from that value, so in the btn0 to btn6 example iMaxIndex1 is 3 and iMaxIndex
        ' ends at 6.
        iMaxIndex1 = iMaxIndex

        ' The running maximum is not reset, so panel2's numbers count only when they are higher
        ' than panel1's.
        For Each ctrlCurControl In panel2.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        typControlArrayType = GetType(Control)

        ' The test uses the overall maximum. If only panel2 has numbered controls, iMaxIndex1 is
        ' -1, the first loop runs no times and panel2 supplies every slot from 0.
        If iMaxIndex > -1 Then
            ' Indices up to panel1's maximum are looked up in panel1 only.
            For iIndex = 0 To iMaxIndex1
                aryThisControl1 = getControlFromPanel(panel1, controlName, iIndex, separator)
                If aryThisControl1 IsNot Nothing Then typControlArrayType = aryThisControl1.GetType
                aryControls.Add(aryThisControl1)
            Next
            ' Only numbers above panel1's maximum are looked up in panel2, so a panel2 control
            ' numbered at or below that maximum is not included.
            For iIndex = iMaxIndex1 + 1 To iMaxIndex
                aryThisControl2 = getControlFromPanel(panel2, controlName, iIndex, separator)
                If aryThisControl2 IsNot Nothing Then typControlArrayType = aryThisControl2.GetType
                aryControls.Add(aryThisControl2)
            Next
        End If

        Return aryControls.ToArray(typControlArrayType)

    End Function

    ''' <summary>
    ''' Extends the two-panel builder to three panels, each owning the numbers above the previous
    ''' panel's highest suffix. For btn0 to btn2, btn3 to btn5 and btn6 to btn9, the three bounds
    ''' come out as 2, 5 and 9.
    ''' </summary>
    Public Shared Function getControlArrayThreePanel(ByVal frm As Form, ByVal panel1 As Panel, ByVal panel2 As Panel, ByVal panel3 As Panel, ByVal controlName As String, Optional ByVal separator As String = "") As Array

        Dim aryControls As New ArrayList
        Dim typControlArrayType As Type
        Dim ctrlCurControl As Control
        Dim iIndex As Int16
        Dim iIndex1 As Int16
        Dim iIndex2 As Int16
        Dim iIndex3 As Int16
        Dim iMaxIndex As Int16 = -1
        Dim iMaxIndex1 As Int16 = -1
        Dim iMaxIndex2 As Int16 = -1
        Dim iLen As Int16
        Dim sSuffixVal As String
        Dim aryThisControl1 As Control
        Dim aryThisControl2 As Control
        Dim aryThisControl3 As Control

        For Each ctrlCurControl In panel1.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        iMaxIndex1 = iMaxIndex

        For Each ctrlCurControl In panel2.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        ' If panel2 has no number above panel1's highest, iMaxIndex2 equals iMaxIndex1 and the
        ' panel2 loop below runs no times.
        iMaxIndex2 = iMaxIndex

        For Each ctrlCurControl In panel3.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        typControlArrayType = GetType(Control)

        If iMaxIndex > -1 Then
            ' The ranges are 0 to iMaxIndex1 in panel1, iMaxIndex1+1 to iMaxIndex2 in panel2 and
            ' iMaxIndex2+1 to iMaxIndex in panel3, so each index is looked up in exactly one
            ' panel.
            For iIndex = 0 To iMaxIndex1
                aryThisControl1 = getControlFromPanel(panel1, controlName, iIndex, separator)
                If aryThisControl1 IsNot Nothing Then typControlArrayType = aryThisControl1.GetType
                aryControls.Add(aryThisControl1)
            Next
            For iIndex = iMaxIndex1 + 1 To iMaxIndex2
                aryThisControl2 = getControlFromPanel(panel2, controlName, iIndex, separator)
                If aryThisControl2 IsNot Nothing Then typControlArrayType = aryThisControl2.GetType
                aryControls.Add(aryThisControl2)
            Next
            For iIndex = iMaxIndex2 + 1 To iMaxIndex
                aryThisControl3 = getControlFromPanel(panel3, controlName, iIndex, separator)
                If aryThisControl3 IsNot Nothing Then typControlArrayType = aryThisControl3.GetType
                aryControls.Add(aryThisControl3)
            Next
        End If

        Return aryControls.ToArray(typControlArrayType)

    End Function

    ''------------------------------------------------------------
    ''- A function to retrieve an array of mixed controls
    ''------------------------------------------------------------

    Public Shared Function getMixedControlArray(ByVal frm As Form, ByVal controlName As String, Optional ByVal separator As String = "") As Control()

        ' Uses the same scan and lookup as getControlArray, but the result is always a Control()
        ' array, so a set that mixes labels and text boxes can be gathered and cast element by
        ' element.
        Dim aryControls As New ArrayList
        Dim ctrlCurControl As Control
        Dim iIndex As Int16
        Dim iMaxIndex As Int16 = -1
        Dim iLen As Int16
        Dim sSuffixVal As String
        Dim aryThisControl As Control
        For Each ctrlCurControl In frm.Controls
            iLen = ctrlCurControl.Name.ToLower.IndexOf(controlName.ToLower + separator)
            If iLen = 0 Then
                sSuffixVal = ctrlCurControl.Name.Substring(controlName.Length + Len(separator))
                If IsNumeric(sSuffixVal) Then
                    If Val(sSuffixVal) > iMaxIndex Then iMaxIndex = Val(sSuffixVal)
                End If
            End If
        Next

        If iMaxIndex > -1 Then
            For iIndex = 0 To iMaxIndex
                aryThisControl = getcontrol(frm, controlName, iIndex, separator)
                aryControls.Add(aryThisControl)
            Next
        End If

        ' With Control as the element type, no found control can fail the copy; missing numbers
        ' still give Nothing slots.
        Return aryControls.ToArray(GetType(Control))

    End Function

    ''----------------------------------------------------------------------------
    ''- An auxiliary functions that searches a control in the Form
    ''----------------------------------------------------------------------------

    Private Shared Function getcontrol(ByRef frm As Form, ByVal controlName As String, ByVal index As Int16, ByVal separator As String) As Control
        'iterate throught the form controls and then look for the control
        controlName = controlName & separator & index
        ' The name is rebuilt from prefix, separator and index, so index 3 with separator _ gives
        ' btn_3. The index has no leading zeros, so a control named btn03 counts in the scan but
        ' is not matched here. controlName is passed ByVal, so the change stays inside this
        ' function.
        For Each ctControl As Control In frm.Controls
            ' Compare with ignoreCase True matches regardless of case, like the scan's
            ' lowercasing, and the first match in Controls order is returned.
            If String.Compare(ctControl.Name, controlName, True) = 0 Then
                Return ctControl
            End If
        Next
        ' Nothing means no direct child has that name; the callers add it as an empty slot.
        Return Nothing
    End Function

    ''----------------------------------------------------------------------------------------
    ''- An auxiliary function that searches a control in the panel
    ''----------------------------------------------------------------------------------------

    Private Shared Function getControlFromPanel(ByRef panel As Panel, ByVal controlName As String, ByVal index As Int16, ByVal separator As String) As Control
        'iterate throught the panel controls and then look for the control
        controlName = controlName & separator & index
        For Each ctControl As Control In panel.Controls
            If String.Compare(ctControl.Name, controlName, True) = 0 Then
                Return ctControl
            End If
        Next
        Return Nothing
    End Function

    ''------------------------------------------------------------------------------
    ''- A private function to validate a number string
    ''------------------------------------------------------------------------------

    Private Shared Function IsNumeric(ByVal strVal As String) As Boolean

        ' An empty suffix comes from a name equal to prefix plus separator and is not a number.
        If strVal = "" Then Return False

        Dim c As Char
        For Each c In strVal
            ' Any non-digit character rejects the string, so signs, decimal points, spaces and hex
            ' forms are refused, which Visual Basic's built-in IsNumeric would accept.
            If Char.IsDigit(c) = False Then Return False
        Next

        Return True
    End Function

End Class

''' <summary>
''' Holds one company's state in memory and mirrors Company_Input field for field. Its name, logo
''' and password come back trimmed, because fixed-length fields pad them with spaces.
''' </summary>
Public Class clsCompany

    Public CompanyID As Int16
    Private msCompanyName As String
    Private msCompanyLogo As String
    Private msCompanyPassword As String
    Public IsHuman As Boolean
    Public FinanceAgr As Int16
    Public BuildAgr As Int16
    Public ThemePref As Int16
    Public ProjectInt As Int16
    Public RideBalance As Int16
    Public ParkBalance As Int16
    Public SkillSetting As Int16
    Public Money As Long
    Public LOCAvail As Long
    Public LandOwned As Long
    Public Points As Int16
    Public IntExpense As Long
    Public RnDCost As Long
    Public RefurbCost As Long
    Public NewAttractionCost As Long
    Public LandCost As Long
    Public Goal_ParkVisitors As Long
    Public Goal_NewAttraction As Boolean
    Public Goal_NewRestaurant As Boolean
    Public Goal_NewStore As Boolean
    Public Goal_RnD As Boolean
    ''' <summary>
    ''' Upper bound 1000 gives 1001 slots, indices 0 to 1000, matching the VBFixedArray(1000) arrays
    ''' of Company_Input; an index outside that range throws IndexOutOfRangeException.
    ''' </summary>
    Private maiRideRnDLevel(1000) As Int16
    Private maiRnDWeeksLeft(1000) As Int16

    ''-- functions to access the properties of the class
    Public Function GetCompanyName() As String
        GetCompanyName = Trim(msCompanyName)
    End Function
    Public Sub SetCompanyName(ByVal sCompanyName As String)
        msCompanyName = sCompanyName
    End Sub
    Public Function GetCompanyLogo() As String
        GetCompanyLogo = Trim(msCompanyLogo)
    End Function
    Public Sub SetCompanyLogo(ByVal sCompanyLogo As String)
        msCompanyLogo = sCompanyLogo
    End Sub
    Public Function GetCompanyPassword() As String
        ' The password is trimmed like the other texts, so any leading or trailing spaces are lost
        ' on read.
        GetCompanyPassword = Trim(msCompanyPassword)
    End Function
    Public Sub SetCompanyPassword(ByVal sCompanyPassword As String)
        msCompanyPassword = sCompanyPassword
    End Sub
    Public Function GetRideRnDLevel(ByVal iIndex As Int16) As Int16
        GetRideRnDLevel = maiRideRnDLevel(iIndex)
    End Function
    Public Sub SetRideRnDLevel(ByVal iRideRnDLevel As Int16, ByVal iIndex As Int16)
        maiRideRnDLevel(iIndex) = iRideRnDLevel
    End Sub
    Public Function GetRnDWeeksLeft(ByVal iIndex As Int16) As Int16
        GetRnDWeeksLeft = maiRnDWeeksLeft(iIndex)
    End Function
    Public Sub SetRnDWeeksLeft(ByVal iRnDWeeksLeft As Int16, ByVal iIndex As Int16)
        maiRnDWeeksLeft(iIndex) = iRnDWeeksLeft
    End Sub

End Class

''' <summary>
''' Holds one recorded action in memory and mirrors Transaction_Input. GetAction returns the text
''' untrimmed, so text copied from the 255-character fixed field keeps its padding.
''' </summary>
Public Class clsTransaction

    Public GameYear As Int16
    Public GameWeek As Int16
    Public CompanyID As Int16
    Private msAction As String

    ''-- function to access a private property of the class
    Public Function GetAction() As String
        GetAction = msAction
    End Function
    Public Sub SetAction(ByVal sAction As String)
        msAction = sAction
    End Sub
End Class

''' <summary>
''' Holds the game's settings and running state in memory and mirrors GameFile_Input. Its array
''' bounds match that record's VBFixedArray sizes, and every text getter trims.
''' </summary>
Public Class clsGameFile

    Private msSaveName As String
    ''' <summary>
    ''' This field is Object, while GameFile_Input stores EndSetting as Int16, so a value read from
    ''' here is boxed and needs converting before numeric use.
    ''' </summary>
    Public EndSetting As Object
    Public TurnSpeed As Int16
    Public LandCost As Int32
    Public GameWeek As Int16
    Public GameYear As Int16
    Public IsMPReg As Boolean
    Public IsMPHot As Boolean
    Public TurnNum As Int16
    ''' <summary>
    ''' Upper bounds 10, 7, 3 and 6 give 11, 8, 4 and 7 slots, and each Get/Set pair must keep its
    ''' index inside its own array's range.
    ''' </summary>
    Private mdParty_Level(10) As Double
    Private mdThrill_Level(7) As Double
    Private mdTime_Level(3) As Double
    Private mdWealth_Level(6) As Double
    Private msMasterPassword As String
    Private mlAttendance(52) As Long
    Public MinWage_Maint As Double
    Public MinWage_Serv As Double
    Public MaintAvg As Double
    Public ServAvg As Double
    Private msFTPSite As String
    Private msFTPUser As String
    Private msFTPPassword As String
    Public MaxVisitors As Long

    ''--  functions to access private properties of the class
    Public Function GetSaveName() As String
        ' Every text here is trimmed on read, since the save's fixed-length fields pad them with
        ' spaces.
        GetSaveName = Trim(msSaveName)
    End Function
    Public Sub SetSaveName(ByVal sSaveName As String)
        msSaveName = sSaveName
    End Sub
    Public Function GetMasterPassword() As String
        GetMasterPassword = Trim(msMasterPassword)
    End Function
    Public Sub SetMasterPassword(ByVal sMasterPassword As String)
        msMasterPassword = sMasterPassword
    End Sub
    Public Function GetAttendance(ByVal iIndex As Int16) As Long
        GetAttendance = mlAttendance(iIndex)
    End Function
    Public Sub SetAttendance(ByVal lAttendance As Long, ByVal iIndex As Int16)
        mlAttendance(iIndex) = lAttendance
    End Sub
    Public Function GetFTPSite() As String
        GetFTPSite = Trim(msFTPSite)
    End Function
    Public Sub SetFTPSite(ByVal sFTPSite As String)
        msFTPSite = sFTPSite
    End Sub
    Public Function GetFTPUser() As String
        GetFTPUser = Trim(msFTPUser)
    End Function
    Public Sub SetFTPUser(ByVal sFTPUser As String)
        msFTPUser = sFTPUser
    End Sub
    Public Function GetFTPPassword() As String
        GetFTPPassword = Trim(msFTPPassword)
    End Function
    Public Sub SetFTPPassword(ByVal sFTPPassword As String)
        msFTPPassword = sFTPPassword
    End Sub
    Public Function GetPartyLevels(ByVal iIndex As Int16) As Double
        GetPartyLevels = mdParty_Level(iIndex)
    End Function
    Public Sub SetPartyLevels(ByVal dAmount As Double, ByVal iIndex As Int16)
        mdParty_Level(iIndex) = dAmount
    End Sub
    Public Function GetThrillLevels(ByVal iIndex As Int16) As Double
        GetThrillLevels = mdThrill_Level(iIndex)
    End Function
    Public Sub SetThrillLevels(ByVal dAmount As Double, ByVal iIndex As Int16)
        mdThrill_Level(iIndex) = dAmount
    End Sub
    Public Function GetTimeLevels(ByVal iIndex As Int16) As Double
        GetTimeLevels = mdTime_Level(iIndex)
    End Function
    Public Sub SetTimeLevels(ByVal dAmount As Double, ByVal iIndex As Int16)
        mdTime_Level(iIndex) = dAmount
    End Sub
    Public Function GetWealthLevels(ByVal iIndex As Int16) As Double
        GetWealthLevels = mdWealth_Level(iIndex)
    End Function
    Public Sub SetWealthLevels(ByVal dAmount As Double, ByVal iIndex As Int16)
        mdWealth_Level(iIndex) = dAmount
    End Sub

End Class

''' <summary>
''' Header of the binary save: how many records of each kind follow it.
''' </summary>
Public Structure Config_Input
    ''' <summary>
    ''' Integer is 32-bit and Short is 16-bit, so the fields differ in width; their order and types
    ''' fix the header's byte layout.
    ''' </summary>
    Public iAttractions As Integer
    Public iCompanies As Short
    Public iProjects As Integer
    Public iTransactions As Short
    Public iRides As Short
End Structure

''' <summary>
''' One company in the binary save. Strings and arrays are fixed in size, so every record has one
''' size; Initialize must run before the arrays are filled.
''' </summary>
Public Structure Company_Input
    Public CompanyID As Int16
    ''' <summary>
    ''' With VBFixedString(50), Visual Basic file I/O writes exactly 50 characters, padding a
    ''' shorter name with spaces and cutting a longer one; this padding is why the class getters
    ''' trim.
    ''' </summary>
    <VBFixedString(50)> Public CompanyName As String
    <VBFixedString(100)> Public CompanyLogo As String
    <VBFixedString(20)> Public CompanyPassword As String
    Public IsHuman As Boolean
    Public FinanceAgr As Int16
    Public BuildAgr As Int16
    Public ThemePref As Int16
    Public ProjectInt As Int16
    Public RideBalance As Int16
    Public ParkBalance As Int16
    Public SkillSetting As Int16
    Public Money As Long
    Public LOCAvail As Long
    Public LandOwned As Long
    Public Points As Int16
    Public IntExpense As Long
    Public RnDCost As Long
    Public RefurbCost As Long
    Public NewAttractionCost As Long
    Public LandCost As Long
    Public Goal_ParkVisitors As Long
    Public Goal_NewAttraction As Boolean
    Public Goal_NewRestaurant As Boolean
    Public Goal_NewStore As Boolean
    Public Goal_RnD As Boolean
    ''' <summary>
    ''' VBFixedArray(1000) sets upper bound 1000, so 1001 elements go to and from the file; the
    ''' attribute sets the length but does not allocate the array.
    ''' </summary>
    <VBFixedArray(1000)> Public RideRnDLevel() As Int16
    <VBFixedArray(1000)> Public RnDWeeksLeft() As Int16

    Public Sub Initialize()
        ' Without these ReDims the arrays stay Nothing and assigning an element raises
        ' NullReferenceException; the bound 1000 repeats the attribute's bound.
        ReDim RideRnDLevel(1000)
        ReDim RnDWeeksLeft(1000)
    End Sub
End Structure

''' <summary>
''' The game's settings and running state in the binary save.
''' </summary>
Public Structure GameFile_Input
    <VBFixedString(50)> Public SaveName As String
    ''' <summary>
    ''' Stored as Int16 in the file, while the class field of the same name is Object.
    ''' </summary>
    Public EndSetting As Int16
    Public TurnSpeed As Int16
    Public LandCost As Int32
    Public GameWeek As Int16
    Public GameYear As Int16
    Public IsMPReg As Boolean
    Public IsMPHot As Boolean
    Public TurnNum As Int16
    ''' <summary>
    ''' Bounds 10, 7, 3 and 6 give 11, 8, 4 and 7 doubles in the file, the same sizes as the
    ''' clsGameFile arrays.
    ''' </summary>
    <VBFixedArray(10)> Public PartyLevels() As Double
    <VBFixedArray(7)> Public ThrillLevels() As Double
    <VBFixedArray(3)> Public TimeLevels() As Double
    <VBFixedArray(6)> Public WealthLevels() As Double
    <VBFixedString(20)> Public MasterPassword As String
    <VBFixedArray(52)> Public Attendance() As Long
    Public MinWage_Maint As Double
    Public MinWage_Serv As Double
    Public MaintAvg As Double
    Public ServAvg As Double
    <VBFixedString(100)> Public FTPSite As String
    <VBFixedString(50)> Public FTPUser As String
    <VBFixedString(50)> Public FTPPassword As String
    Public MaxVisitors As Long

    Public Sub Initialize()
        ' Each ReDim bound repeats the VBFixedArray bound above it, so a change to one must be
        ' made to the other.
        ReDim PartyLevels(10)
        ReDim ThrillLevels(7)
        ReDim TimeLevels(3)
        ReDim WealthLevels(6)
        ReDim Attendance(52)
    End Sub
End Structure

''' <summary>
''' One venue in the binary save, with its weekly figures, attraction slots and zone names.
''' </summary>
Public Structure Project_Input
    Public ProjectID As Int32
    Public ProjectOwner As Int16
    Public ProjectType As Int16
    Public TurnStarted As Int16
    Public TurnsLeft As Int16
    Public TurnCompleted As Int16
    Public ProjectCost As Long
    Public LandOwned As Long
    Public LandAvail As Long
    Public LandUsed As Long
    Public AutoManage As Boolean
    ''' <summary>
    ''' Fixed at 50 and 100 characters; clsProject trims the background on read but not the name.
    ''' </summary>
    <VBFixedString(50)> Public ProjectName As String
    <VBFixedString(100)> Public ProjectBG As String
    Public Price As Double
    Public ThemeLevel As Int16
    Public QualityLevel As Int16
    Public STQ As Int16
    Public LTQ As Int16
    Public CleanPoints As Int16
    Public Spacing As Int16
    Public HoursOpen As Int16
    Public Capacity As Int32
    Public MaintStaff As Int16
    Public MaintWage As Double
    Public ServiceStaff As Int16
    Public ServiceWage As Double
    Public CleanDays As Int16
    Public AdvWeek As Int32
    Public Parade As Boolean
    Public Fireworks As Boolean
    Public WaterPageant As Boolean
    Public LaserShow As Boolean
    ''' <summary>
    ''' Nine weekly arrays of 53 slots each, 0 to 52, in the same order and types as clsProject's
    ''' private arrays; OpHours is Int16 and the rest are Long.
    ''' </summary>
    <VBFixedArray(52)> Public ProjectRev_Sales() As Long
    <VBFixedArray(52)> Public ProjectRev_Guests() As Long
    <VBFixedArray(52)> Public ProjectCosts_OpHours() As Int16
    <VBFixedArray(52)> Public ProjectCosts_Ops() As Long
    <VBFixedArray(52)> Public ProjectCosts_Service() As Long
    <VBFixedArray(52)> Public ProjectCosts_Maint() As Long
    <VBFixedArray(52)> Public ProjectCosts_GenStaff() As Long
    <VBFixedArray(52)> Public ProjectCosts_Advertising() As Long
    <VBFixedArray(52)> Public ProjectCapacity() As Long
    Public NumRooms As Int16
    Public PoolSF As Int32
    Public DeluxePool As Boolean
    Public Arcade As Boolean
    Public Spa As Boolean
    Public SpaRating As Int16
    <VBFixedArray(1000)> Public AttractionID() As Int16
    ''' <summary>
    ''' Both attributes apply: 51 strings, indices 0 to 50, each padded to 50 characters, so the
    ''' zone block always has the same size.
    ''' </summary>
    <VBFixedString(50), VBFixedArray(50)> Public ZoneName() As String

    Public Sub Initialize()
        ReDim ProjectRev_Sales(52)
        ReDim ProjectRev_Guests(52)
        ReDim ProjectCosts_OpHours(52)
        ReDim ProjectCosts_Ops(52)
        ReDim ProjectCosts_Service(52)
        ReDim ProjectCosts_Maint(52)
        ReDim ProjectCosts_GenStaff(52)
        ReDim ProjectCosts_Advertising(52)
        ReDim ProjectCapacity(52)
        ReDim AttractionID(1000)
        ReDim ZoneName(50)
    End Sub
End Structure

''' <summary>
''' One built attraction in the binary save, with its weekly figures.
''' </summary>
Public Structure Attraction_Input
    Public AttractionID As Int32
    Public AttractionOwner As Int16
    <VBFixedString(100)> Public AttractionPhoto As String
    Public InProject As Int16
    Public ZoneID As Int16
    Public RideID As Int16
    Public AttractionType As Int16
    Public AttractionCapacity As Int16
    Public AttractionThrill As Int16
    Public AttractionPrice As Double
    Public LandUsed As Long
    Public AttractionCost As Long
    <VBFixedString(255)> Public Description As String
    Public AttractionValue As Double
    Public AttractionX As Int16
    Public AttractionY As Int16
    Public AttractionTheme As Int16
    <VBFixedString(50)> Public AttractionName As String
    Public ThemeLevel As Int16
    Public QualityLevel As Int16
    Public STQ As Int16
    Public LTQ As Int16
    Public TurnStarted As Int16
    Public TurnsLeft As Int16
    Public TurnCompleted As Int16
    Public Repair As Boolean
    Public Refurb As Boolean
    Public DailyUsesLeft As Long
    <VBFixedArray(52)> Public AttractionRev_Sales() As Long
    <VBFixedArray(52)> Public AttractionRev_Guests() As Long
    <VBFixedArray(52)> Public AttractionCosts_COGS() As Long
    <VBFixedArray(52)> Public AttractionCosts_Staff() As Long
    Public HasCharacters As Boolean
    Public HasPerformers As Boolean

    ''' <summary>
    ''' Allocates the four weekly arrays at bound 52; as with the other records, it must run before
    ''' they are filled.
    ''' </summary>
    Public Sub Initialize()
        ReDim AttractionRev_Sales(52)
        ReDim AttractionRev_Guests(52)
        ReDim AttractionCosts_COGS(52)
        ReDim AttractionCosts_Staff(52)
    End Sub
End Structure

''' <summary>
''' One recorded action of a company in the binary save.
''' </summary>
Public Structure Transaction_Input
    Public GameYear As Int16
    Public GameWeek As Int16
    Public CompanyID As Int16
    ''' <summary>
    ''' The action is padded or cut to 255 characters in the file, and clsTransaction.GetAction does
    ''' not trim it.
    ''' </summary>
    <VBFixedString(255)> Public Action As String
End Structure

''' <summary>
''' One ride of the game's ride list in the binary save.
''' </summary>
Public Structure Ride_Input
    Public RideID As Int16
    Public RideCat As Int16
    ''' <summary>
    ''' Name and description are fixed at 50 and 255 characters in the file, and the clsRide getters
    ''' return them untrimmed.
    ''' </summary>
    <VBFixedString(50)> Public RideName As String
    <VBFixedString(255)> Public Description As String
    Public Cost As Long
    Public ThrillLevel As Int16
    Public LandSize As Int32
    Public Capacity As Int16
End Structure
