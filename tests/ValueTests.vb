Public Class ValueTests

    <Fact>
    Public Sub WrapValueChoosesTheHolderByType()
        Assert.IsType(Of Int32Value)(ValueWrapperFactory.WrapValue(5, Nothing))
        Assert.IsType(Of Int16Value)(ValueWrapperFactory.WrapValue(CShort(5), Nothing))
        Assert.IsType(Of StringValue)(ValueWrapperFactory.WrapValue("text", Nothing))
        Assert.IsType(Of BooleanValue)(ValueWrapperFactory.WrapValue(True, Nothing))
        Assert.IsType(Of ArrayValue)(ValueWrapperFactory.WrapValue(New Integer() {1}, Nothing))
        Assert.IsType(Of ObjectValue)(ValueWrapperFactory.WrapValue(Nothing, Nothing))
        Assert.Equal(DayOfWeek.Friday, DirectCast(ValueWrapperFactory.WrapValue(5, GetType(DayOfWeek)), EnumValue).EnumValue)
        Assert.Equal(Guid.Empty, ValueWrapperFactory.WrapValue(Nothing, GetType(Guid)).Value)
        Dim wrapped As DataValue = ValueWrapperFactory.WrapValue("text", GetType(Object))
        Assert.IsType(Of ObjectValue)(wrapped)
        Assert.Equal(GetType(String), wrapped.ConcreteType)
        Assert.Equal(7L, ValueWrapperFactory.WrapValue(7L, Nothing).Value)
    End Sub

    <Fact>
    Public Sub IntPtrAssignConvertsByKind()
        Dim target As New IntPtrValue
        Assert.Equal(New IntPtr(42), DirectCast(target.Assign(ValueWrapperFactory.WrapValue(42, Nothing)), IntPtrValue).Pointer)
        Assert.Equal(Of Object)(New IntPtr(-3), target.Assign(ValueWrapperFactory.WrapValue(CShort(-3), Nothing)).Value)
        Assert.Equal(Of Object)(New IntPtr(-7), target.Assign(ValueWrapperFactory.WrapValue(-7L, Nothing)).Value)
        Assert.Equal(Of Object)(New IntPtr(-2), target.Assign(ValueWrapperFactory.WrapValue(-2.7, Nothing)).Value)
        Assert.Equal(Of Object)(New IntPtr(3000000000L), target.Assign(ValueWrapperFactory.WrapValue(3000000000UI, Nothing)).Value)
        Assert.Throws(Of OverflowException)(Function() target.Assign(ValueWrapperFactory.WrapValue(ULong.MaxValue, Nothing)))
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() target.Assign(ValueWrapperFactory.WrapValue("x", Nothing)))
    End Sub

    <Fact>
    Public Sub UIntPtrAssignConvertsOrRejectsByKind()
        Dim target As New UIntPtrValue
        Assert.Equal(Of Object)(New UIntPtr(5UI), target.Assign(ValueWrapperFactory.WrapValue(5.9F, Nothing)).Value)
        Assert.Equal(Of Object)(New UIntPtr(9UI), target.Assign(ValueWrapperFactory.WrapValue(9, Nothing)).Value)
        Assert.Throws(Of OverflowException)(Function() target.Assign(ValueWrapperFactory.WrapValue(-1L, Nothing)))
        Dim signed As DataValue = ValueWrapperFactory.WrapValue(CSByte(1), Nothing)
        signed.ConcreteType = GetType(SByte)
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() target.Assign(signed))
        Assert.Equal(GetType(SByte), target.ConcreteType)
    End Sub

End Class
