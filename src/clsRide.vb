''' <summary>
''' Holds one ride of the game's ride list, with public fields for its numbers and private name and
''' description strings behind Get/Set pairs that mirror Ride_Input; neither getter trims.
''' </summary>
Public Class clsRide

    Public RideID As Int16
    Public RideCat As Int16
    Private msRideName As String
    Private msDescription As String
    Public Cost As Long
    Public ThrillLevel As Int16
    Public LandSize As Int32
    Public Capacity As Int16
    Public Function GetRideName() As String
        GetRideName = msRideName
    End Function
    Public Sub SetRideName(ByVal sRideName As String)
        msRideName = sRideName
    End Sub
    Public Function GetDescription() As String
        GetDescription = msDescription
    End Function
    Public Sub SetDescription(ByVal sDescription As String)
        msDescription = sDescription
    End Sub
End Class
