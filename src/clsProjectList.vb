''' <summary>
''' Wraps an unkeyed Visual Basic Collection of clsProject objects, so entries are reached only by
''' 1-based position in the order added; Item returns Nothing for an out-of-range position, while
''' Delete passes a bad position straight to Remove.
''' </summary>
Public Class clsProjectList

#Region "Variables"
    Private m_oList As Collection
#End Region

#Region "Procedures"

    Default Public ReadOnly Property Item(ByVal Index) As clsProject
        Get

        On Error GoTo ERROR_HANDLER

        Item = m_oList.Item(Index)
        Exit Property

ERROR_HANDLER:

        Item = Nothing

        End Get
    End Property

    Public Sub Add(ByVal oProject As clsProject)

        m_oList.Add(oProject)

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
