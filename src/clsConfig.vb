''' <summary>
''' Five public count fields that the empty constructor leaves at zero.
''' </summary>
Public Class clsConfig
    Public iAttractions As Integer
    Public iCompanies As Short
    Public iProjects As Integer
    Public iTransactions As Short
    Public iRides As Short
    Public Sub New()

    End Sub
End Class
