''' <summary>
''' Wraps a Visual Basic Collection of clsCompany objects keyed by CompanyID as text, so lookups and
''' removals work by 1-based position or ID string; Item gives Nothing when nothing matches, while a
''' repeated ID on Add raises an error.
''' </summary>
Public Class clsCompanyList

#Region "Variables"
    Private m_oList As Collection
#End Region

#Region "Procedures"

    Default Public ReadOnly Property Item(ByVal Index) As clsCompany
        Get

        On Error GoTo ERROR_HANDLER

        Item = m_oList.Item(Index)
        Exit Property

ERROR_HANDLER:

        Item = Nothing

        End Get
    End Property

    Public Sub Add(ByVal oCompany As clsCompany)

        m_oList.Add(oCompany, CStr(oCompany.CompanyID))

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
