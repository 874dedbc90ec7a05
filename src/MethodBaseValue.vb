' Wraps a reflected method as a DataValue of kind Method, and can produce the native entry-point
' address that IntPtrValue.Assign reads when given a Method value.
Imports System.Reflection

Friend NotInheritable Class MethodBaseValue
    Inherits DataValue

    Public Property Method As MethodBase

    Public Function FunctionPointer() As IntPtr
        ' Throws NullReferenceException when Method is Nothing.
        Return Method.MethodHandle.GetFunctionPointer()
    End Function

    Public Overrides Property Value As Object
        Get
            Return Method
        End Get
        Set(value As Object)
            Method = DirectCast(value, MethodBase)
        End Set
    End Property

    Public Overrides ReadOnly Property Kind As ValueKind
        Get
            Return ValueKind.Method
        End Get
    End Property

    Public Overrides Function Assign(other As DataValue) As DataValue
        ' ConcreteType is copied even when the kind check then throws.
        ConcreteType = other.ConcreteType
        If other.Kind = ValueKind.Method Then
            Method = DirectCast(other, MethodBaseValue).Method
        Else
            Throw New ArgumentOutOfRangeException()
        End If
        Return Me
    End Function

    Public Overrides Function Clone() As DataValue
        Dim copy As New MethodBaseValue()
        ' The copy refers to the same MethodBase instance; only the wrapper is new.
        copy.Method = _Method
        copy.ConcreteType = ConcreteType
        Return copy
    End Function
End Class
