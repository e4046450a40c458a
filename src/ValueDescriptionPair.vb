''' <summary>
''' Pairs a value of any type, fixed by the constructor, with description text that can be changed
''' later. ToString returns the description, so a control that shows items through ToString displays
''' the text instead of the value.
''' </summary>
Public Class ValueDescriptionPair

    Private moValue As Object
    Private msDescription As String

    ' properties
    Public ReadOnly Property Value() As Object
        Get
            Return moValue
        End Get
    End Property

    Public Property Description() As String
        Get
            Return msDescription
        End Get
        Set(ByVal Value As String)
            msDescription = Value
        End Set
    End Property

    ' constructor
    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        moValue = NewValue
        msDescription = NewDescription
    End Sub

    ' override parents ToString method
    Public Overrides Function ToString() As String
        ' return a value
        Return msDescription
    End Function

End Class
