''' <summary>
''' Chooses and fills the DataValue subclass that matches a CLR type, falling back to the runtime
''' type of the value when no type is given. Type tests run in a fixed order and the first match
''' wins: Object, arrays, strings, each primitive, alias types, enums, other structures, then
''' everything else. Enum and structure wrappers receive the value in their constructor and return
''' early; the rest get it through the Value setter at the end.
''' </summary>
Friend Module ValueWrapperFactory

    ''' <summary>
    ''' Primitive structures are sealed, so for them this is an identity test; IsSubclassOf matters
    ''' only for open bases such as Array, Enum and ValueType.
    ''' </summary>
    Private Function IsDerivedType(Of T)(checkedType As Type) As Boolean
        Dim baseT As Type = GetType(T)
        Return checkedType Is baseT OrElse checkedType.IsSubclassOf(baseT)
    End Function

    ''' <summary>
    ''' Picks the DataValue wrapper for t, inferring t from o when t is Nothing; if both are
    ''' Nothing, an empty ObjectValue is returned.
    ''' </summary>
    Public Function WrapValue(o As Object, t As Type) As DataValue
        If t Is Nothing Then
            If o IsNot Nothing Then
                t = o.GetType()
            Else
                Return New ObjectValue
            End If
        End If
        t = TypeHelpers.RevealType(t)

        Dim core As DataValue
        ' Plain Object still gets ObjectValue, but records o's runtime type when it is more
        ' specific.
        If t Is KnownTypes.ObjectType Then
            core = New ObjectValue
            If o IsNot Nothing AndAlso o.GetType IsNot KnownTypes.ObjectType Then
                core.ConcreteType = o.GetType
            End If
        ElseIf IsDerivedType(Of Array)(t) Then
            core = New ArrayValue
        ElseIf IsDerivedType(Of String)(t) Then
            core = New StringValue
        ElseIf IsDerivedType(Of IntPtr)(t) Then
            core = New IntPtrValue
        ElseIf IsDerivedType(Of UIntPtr)(t) Then
            core = New UIntPtrValue
        ElseIf IsDerivedType(Of ULong)(t) Then
            core = New ULongValue
        ElseIf IsDerivedType(Of UInteger)(t) Then
            core = New UIntValue
        ElseIf IsDerivedType(Of UShort)(t) Then
            core = New UShortValue
        ElseIf IsDerivedType(Of Long)(t) Then
            core = New LongValue
        ElseIf IsDerivedType(Of Integer)(t) Then
            core = New Int32Value
        ElseIf IsDerivedType(Of Short)(t) Then
            core = New Int16Value
        ElseIf IsDerivedType(Of Byte)(t) Then
            core = New ByteValue
        ElseIf IsDerivedType(Of SByte)(t) Then
            core = New SByteValue
        ElseIf IsDerivedType(Of Double)(t) Then
            core = New DoubleValue
        ElseIf IsDerivedType(Of Single)(t) Then
            core = New SingleValue
        ElseIf IsDerivedType(Of Boolean)(t) Then
            core = New BooleanValue
        ElseIf IsDerivedType(Of Char)(t) Then
            core = New CharValue
        ElseIf KnownTypes.IsAliasType(t) Then
            core = New ObjectValue
            core.ConcreteType = t
        ElseIf IsDerivedType(Of [Enum])(t) Then
            Dim value As [Enum]
            If o Is Nothing Then
                ' With no value, Activator gives the enum's zero value.
                value = DirectCast(Activator.CreateInstance(t), [Enum])
            ElseIf t Is KnownTypes.EnumType AndAlso TypeOf (o) Is [Enum] Then
                value = DirectCast(o, [Enum])
            Else
                ' Enum.ToObject maps an integral o onto t, so o = 1 with t = DayOfWeek yields
                ' Monday; a non-integral o throws ArgumentException.
                value = DirectCast([Enum].ToObject(t, o), [Enum])
            End If
            core = New EnumValue(value)
            Return core
        ElseIf IsDerivedType(Of ValueType)(t) Then
            If o Is Nothing Then
                Dim value As Object
                If t Is KnownTypes.UninitializedType Then
                    ' This type is built without running any constructor.
                    value = Runtime.Serialization.FormatterServices.GetSafeUninitializedObject(KnownTypes.UninitializedType)
                Else
                    value = Activator.CreateInstance(t)
                End If
                core = New StructValue(value)
            Else
                ' A mismatched value is converted when IConvertible allows it, e.g. Integer 5 with
                ' t = Decimal becomes 5D; on failure o is kept unchanged.
                If o.GetType IsNot t Then
                    Try
                        o = [Convert].ChangeType(o, t)
                    Catch
                    End Try
                End If
                core = New StructValue(o)
            End If
            Return core
        Else
            core = New ObjectValue
        End If
        ' Leaving Value unset for Nothing keeps each wrapper's default contents.
        If o IsNot Nothing Then
            core.Value = o
        End If
        Return core
    End Function

End Module
