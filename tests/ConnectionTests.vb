Public Class ConnectionTests

    <Fact>
    Public Sub TestConnectionsReportsEachServerWithItsPort()
        Using settings As New ReportSettings
            settings.SetIntegratedSecurity(False)
            settings.SetDatabase("master")
            settings.SetServerList("127.0.0.1,1;127.0.0.1,2")
            settings.SetUserId("sa")
            settings.SetPassword("secret")
            Dim failures As String() = settings.TestConnections().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(2, failures.Length)
            Assert.StartsWith("127.0.0.1,1: ", failures(0))
            Assert.StartsWith("127.0.0.1,2: ", failures(1))
        End Using
    End Sub

    <Fact>
    Public Sub FirebirdTestReportsAServerThatIsNotThere()
        Using form As New MainForm
            form.Input68.Text = "/tmp/none.fdb"
            form.TextBox1.Text = "masterkey"
            Dim result As String = CStr(Reflect.CallPrivate(form, "TestFirebirdConnection"))
            Assert.NotEqual(String.Empty, result)
        End Using
    End Sub

End Class
