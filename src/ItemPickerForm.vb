Partial Public NotInheritable Class ItemPickerForm
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Cancel clears the shared selection, so a caller reading SelectedField after the form
        ' closes gets an empty string.
        SystemHelper.SelectedField = String.Empty
        Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' If no list item is selected, Convert.ToString returns an empty string, the same result
        ' as Cancel.
        SystemHelper.SelectedField = Convert.ToString(lbFields.SelectedItem)
        Close()
    End Sub
End Class
