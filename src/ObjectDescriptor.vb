''' <summary>
''' Holds the description of a type reported as DescriptorKind.Object; its base type, element type,
''' members and interfaces are stored as ValueHolder entries, not as Type objects.
''' </summary>
Friend NotInheritable Class ObjectDescriptor
    Inherits TypeDescriptor

    Public Property IsReference As Boolean

    Public Property IsNullable As Boolean

    Public Property BaseType As ValueHolder

    Public Property Name As String

    Public Property Members As ValueHolder()

    Public Property Interfaces As ValueHolder()

    Public Property ElementType As ValueHolder

    Public Overrides ReadOnly Property Kind As DescriptorKind
        Get
            Return DescriptorKind.[Object]
        End Get
    End Property
End Class
