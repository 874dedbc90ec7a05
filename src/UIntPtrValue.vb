''' <summary>
''' Wraps a native-sized unsigned pointer as a DataValue of kind UIntPtr, in the same way as
''' IntPtrValue: Assign converts from numeric, enum and Object values, and Clone copies the pointer
''' and ConcreteType.
''' </summary>
Friend NotInheritable Class UIntPtrValue
    Inherits DataValue

    Public Property Pointer As UIntPtr

    Public Overrides Function Clone() As DataValue
        Dim copy As New UIntPtrValue()
        copy.Pointer = _Pointer
        copy.ConcreteType = ConcreteType
        Return copy
    End Function

    Public Overrides Property Value As Object
        Get
            Return Pointer
        End Get
        Set(value As Object)
            Pointer = DirectCast(value, UIntPtr)
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.UIntPtr
        End Get
    End Property

    Public Overrides Function Assign(other As DataValue) As DataValue
        ' ConcreteType is set before the Select Case, so it stays changed if the source kind is
        ' not handled and ArgumentOutOfRangeException is thrown.
        ConcreteType = other.ConcreteType
        Select Case other.Kind
            Case ValueKind.UIntPtr
                Pointer = DirectCast(other, UIntPtrValue).Pointer
            Case ValueKind.[Byte]
                Pointer = CType(CUInt(DirectCast(other, ByteValue).Value), UIntPtr)
            Case ValueKind.Int32
                ' CULng rejects negatives: an Int32 of -1 throws OverflowException instead of
                ' wrapping to the maximum unsigned value.
                Pointer = CType(CULng(DirectCast(other, Int32Value).Value), UIntPtr)
            Case ValueKind.UInt16
                Pointer = CType(CUInt(DirectCast(other, UShortValue).Number), UIntPtr)
            Case ValueKind.UInt32
                Pointer = CType(DirectCast(other, UIntValue).Number, UIntPtr)
            Case ValueKind.Int64
                Pointer = CType(CULng(DirectCast(other, LongValue).Value), UIntPtr)
            Case ValueKind.UInt64
                Pointer = CType(DirectCast(other, ULongValue).Number, UIntPtr)
            Case ValueKind.[Object]
                Pointer = CType(DirectCast(other, ObjectValue).RawObject, UIntPtr)
            Case ValueKind.[Single]
                ' Fix truncates toward zero first, so 7.9 becomes 7; a negative result then fails
                ' in CULng.
                Pointer = CType(CULng(Fix(DirectCast(other, SingleValue).Value)), UIntPtr)
            Case ValueKind.[Enum]
                ' Convert.ToUInt64 throws OverflowException for an enum whose underlying value is
                ' negative.
                Pointer = New UIntPtr(Convert.ToUInt64(DirectCast(other, EnumValue).EnumValue))
            Case ValueKind.[Double]
                Pointer = CType(CULng(Fix(DirectCast(other, DoubleValue).Value)), UIntPtr)
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
        Return Me
    End Function
End Class
