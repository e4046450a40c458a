''' <summary>
''' Holds one venue's state in memory: public fields for its scalar settings, and private fixed-size
''' arrays reached through indexed Get/Set pairs. The fields and array bounds match Project_Input,
''' so a record can be copied into it field by field and slot by slot. Getters return the stored
''' slot as is, except that the background and zone names come back trimmed. An index outside an
''' array's bounds throws IndexOutOfRangeException; the arrays never grow.
''' </summary>
Public Class clsProject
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
    Private msProjectName As String
    Private msProjectBG As String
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
    ''' Each weekly array here has upper bound 52, so it holds 53 slots, 0 to 52. The index given to
    ''' its Get or Set must stay in that range, and a slot never set reads as 0.
    ''' </summary>
    Private mlProjectRev_Sales(52) As Long
    Private mlProjectRev_Guests(52) As Long
    ''' <summary>
    ''' Operating hours are kept as Int16, while the other weekly figures are Long, matching the
    ''' ProjectCosts_OpHours array of Project_Input.
    ''' </summary>
    Private miProjectCosts_OpHours(52) As Int16
    Private mlProjectCosts_Ops(52) As Long
    Private mlProjectCosts_Service(52) As Long
    Private mlProjectCosts_Maint(52) As Long
    Private mlProjectCosts_GenStaff(52) As Long
    Private mlProjectCosts_Advertising(52) As Long
    Private mlProjectCapacity(52) As Long
    Public NumRooms As Int16
    Public PoolSF As Int32
    Public DeluxePool As Boolean
    Public Arcade As Boolean
    Public Spa As Boolean
    Public SpaRating As Int16
    ''' <summary>
    ''' Upper bound 1000 gives 1001 attraction slots, indices 0 to 1000, the same count as
    ''' AttractionID in Project_Input.
    ''' </summary>
    Private miAttractionIDs(1000) As Int16
    ''' <summary>
    ''' Zone names use slots 0 to 50, and a slot never set returns an empty string.
    ''' </summary>
    Private msZoneNames(50) As String

    ''-- functions to access to class properties 
    Public Function GetProjectName() As String
        ' The name is returned untrimmed, unlike the company getters. The background and zone
        ' names are trimmed, since the save's fixed-length fields pad them with spaces.
        GetProjectName = msProjectName
    End Function
    Public Sub SetProjectName(ByVal sProjectName As String)
        msProjectName = sProjectName
    End Sub
    Public Function GetProjectBG() As String
        GetProjectBG = Trim(msProjectBG)
    End Function
    Public Sub SetProjectBG(ByVal sProjectBG As String)
        msProjectBG = sProjectBG
    End Sub
    ''' <summary>
    ''' Reads one attraction slot; an index below 0 or above 1000 throws IndexOutOfRangeException.
    ''' </summary>
    Public Function GetAttractionID(ByVal iIndex As Int16) As Int16
        GetAttractionID = miAttractionIDs(iIndex)
    End Function
    ''' <summary>
    ''' The value comes first and the index second, and every indexed setter in this class takes its
    ''' arguments in that order.
    ''' </summary>
    Public Sub SetAttractionID(ByVal iAttractionID As Int16, ByVal iIndex As Int16)
        miAttractionIDs(iIndex) = iAttractionID
    End Sub
    Public Function GetZoneName(ByVal iIndex As Int16) As String
        GetZoneName = Trim(msZoneNames(iIndex))
    End Function
    ''' <summary>
    ''' The name is stored as given and is trimmed only when GetZoneName reads it, so padded and
    ''' unpadded forms read back the same.
    ''' </summary>
    Public Sub SetZoneName(ByVal sZoneName As String, ByVal iIndex As Int16)
        msZoneNames(iIndex) = sZoneName
    End Sub
    Public Function GetProjectRev_Sales(ByVal iIndex As Int16) As Long
        GetProjectRev_Sales = mlProjectRev_Sales(iIndex)
    End Function
    Public Sub SetProjectRev_Sales(ByVal lProjectRev_Sales As Long, ByVal iIndex As Int16)
        mlProjectRev_Sales(iIndex) = lProjectRev_Sales
    End Sub
    Public Function GetProjectRev_Guests(ByVal iIndex As Int16) As Long
        GetProjectRev_Guests = mlProjectRev_Guests(iIndex)
    End Function
    Public Sub SetProjectRev_Guests(ByVal lProjectRev_Guests As Long, ByVal iIndex As Int16)
        mlProjectRev_Guests(iIndex) = lProjectRev_Guests
    End Sub
    Public Function GetProjectCosts_OpHours(ByVal iIndex As Int16) As Int16
        GetProjectCosts_OpHours = miProjectCosts_OpHours(iIndex)
    End Function
    Public Sub SetProjectCosts_OpHours(ByVal iProjectCosts_OpHours As Int16, ByVal iIndex As Int16)
        miProjectCosts_OpHours(iIndex) = iProjectCosts_OpHours
    End Sub
    Public Function GetProjectCosts_Ops(ByVal iIndex As Int16) As Long
        GetProjectCosts_Ops = mlProjectCosts_Ops(iIndex)
    End Function
    Public Sub SetProjectCosts_Ops(ByVal lProjectCosts_Ops As Long, ByVal iIndex As Int16)
        mlProjectCosts_Ops(iIndex) = lProjectCosts_Ops
    End Sub
    Public Function GetProjectCosts_Service(ByVal iIndex As Int16) As Long
        GetProjectCosts_Service = mlProjectCosts_Service(iIndex)
    End Function
    Public Sub SetProjectCosts_Service(ByVal lProjectCosts_Service As Long, ByVal iIndex As Int16)
        mlProjectCosts_Service(iIndex) = lProjectCosts_Service
    End Sub
    Public Function GetProjectCosts_Maint(ByVal iIndex As Int16) As Long
        GetProjectCosts_Maint = mlProjectCosts_Maint(iIndex)
    End Function
    Public Sub SetProjectCosts_Maint(ByVal lProjectCosts_Maint As Long, ByVal iIndex As Int16)
        mlProjectCosts_Maint(iIndex) = lProjectCosts_Maint
    End Sub
    Public Function GetProjectCosts_GenStaff(ByVal iIndex As Int16) As Long
        GetProjectCosts_GenStaff = mlProjectCosts_GenStaff(iIndex)
    End Function
    Public Sub SetProjectCosts_GenStaff(ByVal lProjectCosts_GenStaff As Long, ByVal iIndex As Int16)
        mlProjectCosts_GenStaff(iIndex) = lProjectCosts_GenStaff
    End Sub
    Public Function GetProjectCosts_Advertising(ByVal iIndex As Int16) As Long
        GetProjectCosts_Advertising = mlProjectCosts_Advertising(iIndex)
    End Function
    Public Sub SetProjectCosts_Advertising(ByVal lProjectCosts_Advertising As Long, ByVal iIndex As Int16)
        mlProjectCosts_Advertising(iIndex) = lProjectCosts_Advertising
    End Sub
    ''' <summary>
    ''' Weekly capacity is stored as Long, while the scalar Capacity field is Int32.
    ''' </summary>
    Public Function GetProjectCapacity(ByVal iIndex As Int16) As Long
        GetProjectCapacity = mlProjectCapacity(iIndex)
    End Function
    Public Sub SetProjectCapacity(ByVal lProjectCapacity As Long, ByVal iIndex As Int16)
        mlProjectCapacity(iIndex) = lProjectCapacity
    End Sub

End Class
