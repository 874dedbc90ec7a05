''' <summary>
''' Holds the shape of an array type, reported as DescriptorKind.Array; LowerBound and UpperBound
''' start at -1 until a caller sets them.
''' </summary>
Friend NotInheritable Class ArrayDescriptor
    Inherits TypeDescriptor

    Public Property ElementName As String

    Public Property IsFixedSize As Boolean

    Public Property IsMultiDimensional As Boolean

    Public Property Dimensions As ValueHolder()

    Public Property LowerBound As Integer = -1

    Public Property UpperBound As Integer = -1

    Public Overrides ReadOnly Property Kind As DescriptorKind
        Get
            Return DescriptorKind.Array
        End Get
    End Property
End Class
