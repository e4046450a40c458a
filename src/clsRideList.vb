''' <summary>
''' Wraps a Visual Basic Collection of clsRide objects, whose positions count from 1. Item returns
''' Nothing for a bad key or position instead of raising an error, while Delete passes its index
''' straight to Remove.
''' </summary>
Public Class clsRideList

    Private mcolRides As Collection

    Public Sub New()
        mcolRides = New Collection
    End Sub

    Public Function Item(ByVal Index As Object) As clsRide
        On Error GoTo L0
        Item = mcolRides.Item(Index)
        Exit Function
L0:
    End Function

    Public Sub Add(ByVal oRide As clsRide)
        mcolRides.Add(oRide)
    End Sub

    Public Function Count() As Int16
        Count = mcolRides.Count
    End Function

    Public Sub Delete(ByVal Index As Object)
        mcolRides.Remove(Index)
    End Sub

End Class
