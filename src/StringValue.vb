''' <summary>
''' Descriptor whose CreateValue reports the String kind; Text holds the content.
''' </summary>
Friend NotInheritable Class StringValue
    Inherits ValueFactory

    Public Property Text As String

    Public Overrides ReadOnly Property CreateValue As DataValue2
        Get
            Return DataValue2.[String]
        End Get
    End Property
End Class
