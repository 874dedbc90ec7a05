Public Class ItemPickerFormTests

    <Fact>
    Public Sub OkTakesTheSelectedItemAndCancelClearsIt()
        Using picker As New ItemPickerForm
            picker.lbFields.Items.AddRange({"CustomerId", "Email"})
            picker.Show()
            picker.lbFields.SelectedIndex = 1
            picker.btnOK.PerformClick()
            Assert.Equal("Email", SystemHelper.SelectedField)
        End Using
        Using picker As New ItemPickerForm
            picker.Show()
            picker.btnCancel.PerformClick()
            Assert.Equal(String.Empty, SystemHelper.SelectedField)
        End Using
        SystemHelper.SelectedField = "kept"
        Using picker As New ItemPickerForm
            picker.Show()
            picker.btnOK.PerformClick()
            Assert.Equal(String.Empty, SystemHelper.SelectedField)
            Assert.True(picker.IsDisposed)
        End Using
    End Sub

End Class
