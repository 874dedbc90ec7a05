''' <summary>
''' Shows the program's name and version, with an OK button.
''' </summary>
Public NotInheritable Class HelpDialog
    Inherits Form

    Public Sub New()
        Dim about As New Label()
        about.Text = My.Application.Info.ProductName & Environment.NewLine & My.Application.Info.Version.ToString()
        about.Dock = DockStyle.Fill
        about.TextAlign = ContentAlignment.MiddleCenter
        Dim ok As New Button()
        ok.Text = "OK"
        ok.DialogResult = DialogResult.OK
        ok.Dock = DockStyle.Bottom
        Controls.Add(about)
        Controls.Add(ok)
        AcceptButton = ok
        Text = My.Application.Info.Title
        ClientSize = New Size(300, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
    End Sub

End Class
