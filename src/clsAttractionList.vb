''' <summary>
''' Wraps a Visual Basic Collection of clsAttraction objects, keyed by each attraction's
''' AttractionID as text, so Item and Delete accept either a 1-based position or that key; Item
''' returns Nothing for a missing entry, and adding a duplicate ID raises an error.
''' </summary>
Public Class clsAttractionList

#Region "Variables"
    Private m_oList As Collection
#End Region

#Region "Procedures"

    Default Public ReadOnly Property Item(ByVal Index) As clsAttraction
        Get

        On Error GoTo ERROR_HANDLER

        Item = m_oList.Item(Index)
        Exit Property

ERROR_HANDLER:

        Item = Nothing

        End Get
    End Property

    Public Sub Add(ByVal oAttraction As clsAttraction)

        m_oList.Add(oAttraction, CStr(oAttraction.AttractionID))

    End Sub

    Public Function Count() As Short

        Count = m_oList.Count

    End Function

    Public Sub Delete(ByVal Index)

        m_oList.Remove(Index)

    End Sub

#End Region

#Region "Designers"

    Public Sub New()

        m_oList = New Collection

    End Sub

#End Region

End Class
