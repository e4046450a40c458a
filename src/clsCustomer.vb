''' <summary>
''' One group of guests of the week: how many people, in parties of what size, with what thrill cap,
''' stay, wealth and booked resort, and where the group goes on each day 1 to 7.
''' </summary>
Public Class clsCustomer

    Public TotalInGroup As Long
    Public NumInParty As Int16
    Public ThrillCap As Int16
    Public TimeInPark As Int16
    Public Wealth As Int16
    Public ResortID As Int16
    Private miAttending(7) As Int16

    Public Function GetAttending(ByVal iIndex As Int16) As Int16
        GetAttending = miAttending(iIndex)
    End Function
    Public Sub SetAttending(ByVal iAttending As Int16, ByVal iIndex As Int16)
        miAttending(iIndex) = iAttending
    End Sub

End Class
