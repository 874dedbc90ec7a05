''' <summary>
''' Wraps a native-sized signed pointer as a DataValue of kind IntPtr. Assign converts a value of
''' another kind into the pointer, and Clone produces an independent copy that keeps the same
''' ConcreteType.
''' </summary>
Friend NotInheritable Class IntPtrValue
    Inherits DataValue

    Public Property Pointer As IntPtr

    Public Overrides Function Clone() As DataValue
        Dim copy As New IntPtrValue()
        ' Reads the backing field directly; IntPtr is a value type, so the copy shares no state
        ' with the original.
        copy.Pointer = _Pointer
        copy.ConcreteType = ConcreteType
        Return copy
    End Function

    Public Overrides Property Value As Object
        Get
            Return Pointer
        End Get
        Set(value As Object)
            ' DirectCast unboxes only a boxed IntPtr; a boxed Integer or Long throws
            ' InvalidCastException.
            Pointer = DirectCast(value, IntPtr)
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.IntPtr
        End Get
    End Property

    Public Overrides Function Assign(other As DataValue) As DataValue
        ' ConcreteType is taken before the kind check, so it is already overwritten when an
        ' unsupported kind throws ArgumentOutOfRangeException.
        ConcreteType = other.ConcreteType
        Select Case other.Kind
            Case ValueKind.IntPtr
                Pointer = DirectCast(other, IntPtrValue).Pointer
            Case ValueKind.[Byte]
                Pointer = CType(CInt(DirectCast(other, ByteValue).Value), IntPtr)
            Case ValueKind.Int16
                Pointer = CType(CInt(DirectCast(other, Int16Value).Value), IntPtr)
            Case ValueKind.Int32
                Pointer = CType(DirectCast(other, Int32Value).Value, IntPtr)
            Case ValueKind.[SByte]
                Pointer = CType(CInt(DirectCast(other, SByteValue).Value), IntPtr)
            Case ValueKind.UInt16
                Pointer = CType(CInt(DirectCast(other, UShortValue).Number), IntPtr)
            Case ValueKind.UInt32
                ' UInt32 widens to Long first so values above Integer.MaxValue keep their
                ' magnitude; the Long-to-IntPtr conversion can still throw OverflowException in a
                ' 32-bit process.
                Pointer = CType(CLng(DirectCast(other, UIntValue).Number), IntPtr)
            Case ValueKind.Int64
                Pointer = CType(DirectCast(other, LongValue).Value, IntPtr)
            Case ValueKind.UInt64
                Pointer = CType(CLng(DirectCast(other, ULongValue).Number), IntPtr)
            Case ValueKind.[Object]
                Pointer = CType(DirectCast(other, ObjectValue).RawObject, IntPtr)
            Case ValueKind.[Single]
                ' Fix truncates toward zero before conversion, so -3.7 becomes -3 and 2.9 becomes
                ' 2.
                Pointer = CType(CLng(Fix(DirectCast(other, SingleValue).Value)), IntPtr)
            Case ValueKind.[Enum]
                Pointer = New IntPtr(Convert.ToInt64(DirectCast(other, EnumValue).EnumValue))
            Case ValueKind.[Double]
                Pointer = CType(CLng(Fix(DirectCast(other, DoubleValue).Value)), IntPtr)
            Case ValueKind.Method
                Pointer = DirectCast(other, MethodBaseValue).FunctionPointer()
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
        Return Me
    End Function
End Class
