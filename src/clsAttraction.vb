''' <summary>
''' Record for one built attraction. Its money arrays use indices 0 to 52, and setters take the
''' value first and the index second.
''' </summary>
Public Class clsAttraction

    ''' <summary>
    ''' These public fields are written directly with no validation. The Int16 fields cannot hold
    ''' values above 32767, while cost and land use are held as Long.
    ''' </summary>
    Public AttractionID As Int32
    Public AttractionOwner As Int16
    Private msAttractionPhoto As String
    Public InProject As Int16
    Public ZoneID As Int16
    Public RideID As Int16
    Public AttractionType As Int16
    Public AttractionCapacity As Int16
    Public AttractionThrill As Int16
    Public AttractionPrice As Double
    Public LandUsed As Long
    Public AttractionCost As Long
    Public Description As String
    Public AttractionValue As Double
    Public AttractionX As Int16
    Public AttractionY As Int16
    Public AttractionTheme As Int16
    Private msAttractionName As String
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
    ''' <summary>
    ''' Each array is declared with upper bound 52, which gives 53 slots that all start at 0. A slot
    ''' that is never written reads back as 0.
    ''' </summary>
    Private mlAttractionRev_Sales(52) As Long
    Private mlAttractionRev_Guests(52) As Long
    Private mlAttractionCosts_COGS(52) As Long
    Private mlAttractionCosts_Staff(52) As Long
    Public HasCharacters As Boolean
    Public HasPerformers As Boolean
    ''' <summary>
    ''' The name is returned as stored, while the photo path below is trimmed.
    ''' </summary>
    Public Function GetAttractionName() As String
        GetAttractionName = msAttractionName
    End Function
    Public Sub SetAttractionName(ByVal sAttractionName As String)
        msAttractionName = sAttractionName
    End Sub
    Public Function GetAttractionPhoto() As String
        ' VB's Trim returns an empty string when no photo was ever set, whereas GetAttractionName
        ' returns Nothing in the same case.
        GetAttractionPhoto = Trim(msAttractionPhoto)
    End Function
    Public Sub SetAttractionPhoto(ByVal sAttractionPhoto As String)
        msAttractionPhoto = sAttractionPhoto
    End Sub
    ''' <summary>
    ''' Description is also a public field, so these accessors and direct field access reach the
    ''' same value.
    ''' </summary>
    Public Function GetDescription() As String
        GetDescription = Description
    End Function
    Public Sub SetDescription(ByVal sDescription As String)
        ' The value is stored unchanged, Nothing included, and GetDescription hands it back
        ' without trimming.
        Description = sDescription
    End Sub
    Public Function GetAttractionRev_Sales(ByVal iIndex As Int16) As Long
        ' No bounds check is made here. An index below 0 or above 52 fails with
        ' IndexOutOfRangeException at the array access.
        GetAttractionRev_Sales = mlAttractionRev_Sales(iIndex)
    End Function
    Public Sub SetAttractionRev_Sales(ByVal lAttractionRev_Sales As Long, ByVal iIndex As Int16)
        ' The value replaces what the slot holds rather than adding to it. A caller building a
        ' running total must read the slot with the matching getter, add to it and write it back.
        mlAttractionRev_Sales(iIndex) = lAttractionRev_Sales
    End Sub
    Public Function GetAttractionRev_Guests(ByVal iIndex As Int16) As Long
        GetAttractionRev_Guests = mlAttractionRev_Guests(iIndex)
    End Function
    Public Sub SetAttractionRev_Guests(ByVal lAttractionRev_Guests As Long, ByVal iIndex As Int16)
        mlAttractionRev_Guests(iIndex) = lAttractionRev_Guests
    End Sub
    Public Function GetAttractionCosts_COGS(ByVal iIndex As Int16) As Long
        GetAttractionCosts_COGS = mlAttractionCosts_COGS(iIndex)
    End Function
    Public Sub SetAttractionCosts_COGS(ByVal lAttractionCosts_COGS As Long, ByVal iIndex As Int16)
        ' This follows the same replace-not-add rule as the sales setter. Each of the four money
        ' arrays is separate, so a write here leaves the other three unchanged.
        mlAttractionCosts_COGS(iIndex) = lAttractionCosts_COGS
    End Sub
    Public Function GetAttractionCosts_Staff(ByVal iIndex As Int16) As Long
        GetAttractionCosts_Staff = mlAttractionCosts_Staff(iIndex)
    End Function
    Public Sub SetAttractionCosts_Staff(ByVal lAttractionCosts_Staff As Long, ByVal iIndex As Int16)
        mlAttractionCosts_Staff(iIndex) = lAttractionCosts_Staff
    End Sub
End Class
