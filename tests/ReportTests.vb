Public Class ReportTests

    Private Shared Function Count(text As String, part As String) As Integer
        Return (text.Length - text.Replace(part, String.Empty).Length) \ part.Length
    End Function

    <Fact>
    Public Sub EntryReportSkipsEntriesUnderThreeFields()
        Using report As New ReportExporter
            Dim entries As List(Of String) = DirectCast(Reflect.FieldOf(report, "EntryList"), List(Of String))
            entries.AddRange({"a" & vbTab & "b" & vbTab & "c", "a" & vbTab & "b", "a" & vbTab & vbTab & "c"})
            Assert.Equal(2, Count(report.BuildEntryReport(), StringTable.Lookup(-558897472)))
        End Using
    End Sub

    <Fact>
    Public Sub AddErrorFeedsTheTwoFieldReports()
        Using report As New ReportExporter
            Assert.Equal(String.Empty, report.BuildSummary())
            Reflect.CallPrivate(report, "AddError", "file", "denied")
            Reflect.CallPrivate(report, "AddError", "other", "busy")
            Assert.Equal(2, Count(report.BuildSummary(), StringTable.Lookup(-558897648)))
        End Using
        Using writer As New ExportWriter
            Assert.Equal(String.Empty, writer.FormatRows())
            Reflect.CallPrivate(writer, "AddError", "query", "failed")
            Assert.Equal(StringTable.Lookup(-558906702), writer.FormatRows())
        End Using
    End Sub

    <Fact>
    Public Sub ExportNeedsASourcePath()
        Using writer As New ExportWriter
            Assert.Equal(ExportStatus.Failed, writer.Export())
            writer.SetSourcePath("/data/source.db")
            Assert.Equal(ExportStatus.Completed, writer.Export())
        End Using
    End Sub

End Class
