Partial Public NotInheritable Class ItemPickerForm
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        SystemHelper.DataPath = String.Empty
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Needs a selected row; with none, SelectedItem is Nothing and ToString throws here.
        SystemHelper.DataPath = lbFields.SelectedItem.ToString
        Close()
    End Sub
End Class
