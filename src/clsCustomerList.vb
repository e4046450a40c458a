''' <summary>
''' The week's guest groups, found by 1-based position.
''' </summary>
Public Class clsCustomerList

#Region "Variables"
    ''' <summary>
    ''' The Visual Basic Collection is 1-based, so Item(1) is the first group added.
    ''' </summary>
    Private m_oList As Collection
#End Region

#Region "Procedures"

    Public Function Item(ByVal Index) As clsCustomer

        ' An index outside 1 to Count throws.
        Item = m_oList.Item(Index)

    End Function

    Public Sub Add(ByVal oCustomer As clsCustomer)

        m_oList.Add(oCustomer)

    End Sub

    Public Function Count() As Integer

        Count = m_oList.Count

    End Function

#End Region

#Region "Designers"

    Public Sub New()

        ' Created here, so Add and Count work on a new, empty list.
        m_oList = New Collection

    End Sub

#End Region

End Class
