''' <summary>
''' Describes a string type; Text holds the content.
''' </summary>
Friend NotInheritable Class StringDescriptor
    Inherits TypeDescriptor

    Public Property Text As String

    Public Overrides ReadOnly Property Kind As DescriptorKind
        Get
            Return DescriptorKind.[String]
        End Get
    End Property
End Class
