''' <summary>
''' The holders that ValueWrapperFactory picks by type. Each holds its value in DataValue.Value and
''' reports its kind; the numeric ones read it back as their own type.
''' </summary>
Friend NotInheritable Class ByteValue
    Inherits DataValue

    Public Shadows Property Value As Byte
        Get
            Return CByte(MyBase.Value)
        End Get
        Set(value As Byte)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Byte]
        End Get
    End Property
End Class

Friend NotInheritable Class SByteValue
    Inherits DataValue

    Public Shadows Property Value As SByte
        Get
            Return CSByte(MyBase.Value)
        End Get
        Set(value As SByte)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[SByte]
        End Get
    End Property
End Class

Friend NotInheritable Class Int32Value
    Inherits DataValue

    Public Shadows Property Value As Integer
        Get
            Return CInt(MyBase.Value)
        End Get
        Set(value As Integer)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.Int32
        End Get
    End Property
End Class

Friend NotInheritable Class Int16Value
    Inherits DataValue

    Public Shadows Property Value As Short
        Get
            Return CShort(MyBase.Value)
        End Get
        Set(value As Short)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.Int16
        End Get
    End Property
End Class

Friend NotInheritable Class UShortValue
    Inherits DataValue

    Public Property Number As UShort
        Get
            Return CUShort(MyBase.Value)
        End Get
        Set(value As UShort)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.UInt16
        End Get
    End Property
End Class

Friend NotInheritable Class UIntValue
    Inherits DataValue

    Public Property Number As UInteger
        Get
            Return CUInt(MyBase.Value)
        End Get
        Set(value As UInteger)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.UInt32
        End Get
    End Property
End Class

Friend NotInheritable Class LongValue
    Inherits DataValue

    Public Shadows Property Value As Long
        Get
            Return CLng(MyBase.Value)
        End Get
        Set(value As Long)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.Int64
        End Get
    End Property
End Class

Friend NotInheritable Class ULongValue
    Inherits DataValue

    Public Property Number As ULong
        Get
            Return CULng(MyBase.Value)
        End Get
        Set(value As ULong)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.UInt64
        End Get
    End Property
End Class

Friend NotInheritable Class SingleValue
    Inherits DataValue

    Public Shadows Property Value As Single
        Get
            Return CSng(MyBase.Value)
        End Get
        Set(value As Single)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Single]
        End Get
    End Property
End Class

Friend NotInheritable Class DoubleValue
    Inherits DataValue

    Public Shadows Property Value As Double
        Get
            Return CDbl(MyBase.Value)
        End Get
        Set(value As Double)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Double]
        End Get
    End Property
End Class

Friend NotInheritable Class ObjectValue
    Inherits DataValue

    Public Property RawObject As Object
        Get
            Return MyBase.Value
        End Get
        Set(value As Object)
            MyBase.Value = value
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Object]
        End Get
    End Property
End Class

Friend NotInheritable Class CharValue
    Inherits DataValue

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Char]
        End Get
    End Property
End Class

Friend NotInheritable Class BooleanValue
    Inherits DataValue

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Boolean]
        End Get
    End Property
End Class

Friend NotInheritable Class StringValue
    Inherits DataValue

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[String]
        End Get
    End Property
End Class

Friend NotInheritable Class ArrayValue
    Inherits DataValue

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Array]
        End Get
    End Property
End Class

Friend NotInheritable Class EnumValue
    Inherits DataValue

    Public Sub New(value As [Enum])
        MyBase.Value = value
    End Sub

    Public ReadOnly Property EnumValue As [Enum]
        Get
            Return DirectCast(MyBase.Value, [Enum])
        End Get
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.[Enum]
        End Get
    End Property
End Class

Friend NotInheritable Class StructValue
    Inherits DataValue

    Public Sub New(value As Object)
        MyBase.Value = value
    End Sub

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.Struct
        End Get
    End Property
End Class
