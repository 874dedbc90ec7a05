Public Class PeriodTests

    Private Const MonthsKey As Integer = -558897505

    <Fact>
    Public Sub StartDateSetsTheEndFromTheMonthsSetting()
        Dim start As Date = Date.Today.AddMonths(-10)
        Using report As New ReportExporter
            SystemHelper.SettingsStore(StringTable.Lookup(MonthsKey)) = "2"
            report.StartDate = start
            Assert.Equal(start.AddMonths(2), report.EndDate)
            Assert.False(report.IsActive)

            For Each notAByte As String In {"", "300", "two"}
                SystemHelper.SettingsStore(StringTable.Lookup(MonthsKey)) = notAByte
                report.StartDate = start
                Assert.Equal(start.AddMonths(4), report.EndDate)
            Next

            report.StartDate = Date.Today.AddMonths(-1)
            Assert.Equal(Date.Today.AddDays(-1), report.EndDate)
            Assert.True(report.IsActive)
        End Using
    End Sub

    <Fact>
    Public Sub IsCurrentFollowsTheCappedEnd()
        SystemHelper.SettingsStore(StringTable.Lookup(MonthsKey)) = "4"
        Using sync As New DataSync
            sync.SetStartDate(Date.Today.AddMonths(-2))
            Assert.Equal(Date.Today.AddDays(-1), sync.EndDate())
            Assert.True(sync.IsCurrent())
            sync.SetStartDate(Date.Today.AddYears(-1))
            Assert.False(sync.IsCurrent())
        End Using
    End Sub

End Class
