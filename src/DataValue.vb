''' <summary>
''' A value held with the kind that tells how to read it; ConcreteType records the runtime type
''' when it is more specific than the kind.
''' </summary>
Friend MustInherit Class DataValue

    Public Property ConcreteType As Type

    ''' <summary>
    ''' The value held; holders with a value of their own kind override it.
    ''' </summary>
    Public Overridable Property Value As Object

    Public MustOverride ReadOnly Property Kind As ValueKind

    ''' <summary>
    ''' Takes the value of another holder of the same kind; any other kind is rejected.
    ''' </summary>
    Public Overridable Function Assign(other As DataValue) As DataValue
        ConcreteType = other.ConcreteType
        If other.Kind <> Kind Then Throw New ArgumentOutOfRangeException()
        Value = other.Value
        Return Me
    End Function

    Public Overridable Function Clone() As DataValue
        Return DirectCast(MemberwiseClone(), DataValue)
    End Function
End Class

Friend Enum ValueKind
    [Object]
    [Boolean]
    [Char]
    [SByte]
    [Byte]
    Int16
    UInt16
    Int32
    UInt32
    Int64
    UInt64
    [Single]
    [Double]
    [String]
    [Array]
    [Enum]
    Struct
    IntPtr
    UIntPtr
    Method
End Enum

''' <summary>
''' Describes a type and reports its kind.
''' </summary>
Friend MustInherit Class TypeDescriptor
    Public MustOverride ReadOnly Property Kind As DescriptorKind
End Class

Friend Enum DescriptorKind
    [Object]
    [Array]
    [String]
End Enum

Friend NotInheritable Class ValueHolder
End Class

Friend NotInheritable Class KnownTypes
    Public Shared ReadOnly ObjectType As Type = GetType(Object)
    Public Shared ReadOnly EnumType As Type = GetType([Enum])
    Public Shared ReadOnly UninitializedType As Type = GetType(DateTime)

    ''' <summary>
    ''' True for the types that stand for another: Type itself and its runtime subclasses.
    ''' </summary>
    Public Shared Function IsAliasType(t As Type) As Boolean
        Return GetType(Type).IsAssignableFrom(t)
    End Function
End Class

Friend NotInheritable Class TypeHelpers
    ''' <summary>
    ''' The type behind a by-reference or nullable type; any other type as it is.
    ''' </summary>
    Public Shared Function RevealType(t As Type) As Type
        If t.IsByRef Then t = t.GetElementType()
        Return If(Nullable.GetUnderlyingType(t), t)
    End Function
End Class
