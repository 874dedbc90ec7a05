' Holds a report's details and date window, turns tab-separated entry and summary lines into text
' blocks, and deletes its output files from the log folder when disposed. Setting StartDate also
' sets EndDate and the IsActive flag from a configured month span, so StartDate must be assigned
' before any explicit EndDate. BuildEntryReport and BuildSummary read EntryList and SummaryList.
' Dispose deletes files only while HasResults is True.
Imports System.IO
Imports System.Text

Partial Public NotInheritable Class ReportExporter : Implements IDisposable

#Region " Local Variables "

    ''' <summary>
    ''' Set by every ReleaseResources call, so a repeated Dispose skips the file cleanup.
    ''' </summary>
    Private IsDisposed As Boolean

    Private _startDate As Date

    Private _endDate As Date

    ''' <summary>
    ''' Starts True and is recalculated only by the StartDate setter; IsActive returns it.
    ''' </summary>
    Private CanExtract As Boolean = True

    Private EntryList As New List(Of String)

    Private SummaryList As New List(Of String)

    Private SourceName As String

    Private ResultData As DataSet

    Private MapRecord As StringBuilder

    Private MapField As StringBuilder

    Private ReportFormat As StringBuilder

    Private ReportFormatError As StringBuilder

    Private LogReportExtractGeotabHeader As StringBuilder

    Private LogReportExtractGeotabDetail As StringBuilder

    Private ResultFile As String

    ''' <summary>
    ''' Gates file deletion in ReleaseResources and is cleared once the deletion has run.
    ''' </summary>
    Private HasResults As Boolean = False

    Private ExtractProcess As Process = Nothing

#End Region

#Region " IDisposable Support "

    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If Not Me.IsDisposed Then
            If disposing AndAlso Me.HasResults Then
                Me.DeleteOutputFiles()
                Me.HasResults = False
            End If
        End If
        Me.IsDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.ReleaseResources(True)
    End Sub

#End Region

#Region " Properties "

    Public Property Title As String

    Public Property Author As String

    Public Property StartDate As Date
        Get
            Return Me._startDate
        End Get
        Set(ByVal value As Date)
            ' The month span comes from settings; a value that is absent or not a Byte (0 to 255)
            ' falls back to 4.
            Dim months As Byte
            If Not Byte.TryParse(SystemHelper.SettingsStore(StringTable.Lookup(-558897505)), months) Then
                months = 4
            End If
            Me._startDate = value
            ' The window is clamped to end yesterday. With 4 months, a start two months ago puts
            ' start plus four months in the future, so EndDate becomes yesterday; a start six
            ' months ago gives an end two months ago, kept as is.
            Me._endDate = If(Date.Compare(Me._startDate.AddMonths(months), Date.Today) >= 0, Date.Today.AddDays(-1), Me._startDate.AddMonths(months))
            ' True only when the window reaches yesterday, so the six-month-old start above leaves
            ' IsActive False.
            Me.CanExtract = Date.Compare(Me._endDate, Date.Today.AddDays(-1)) >= 0
        End Set
    End Property

    Public Property EndDate As Date
        Get
            Return Me._endDate
        End Get
        Set(ByVal value As Date)
            ' Writes the date without recalculating IsActive, and a later StartDate assignment
            ' overwrites it.
            Me._endDate = value
        End Set
    End Property

    Public ReadOnly Property IsActive As Boolean
        Get
            Return Me.CanExtract
        End Get
    End Property

    Public Property Subject As String

    Public Property Category As String

    Public Property Location As String

    Public Property Code As String

    Public Property Reference As String

    Public Property IsRenewed As Boolean

    Public Property Notes As String

    Public Property IsPrinted As Boolean

    Public Property Owner As String

    Public Property Group As String

    Public Property IsArchived As Boolean

    Public ReadOnly Property HasEntries As Boolean
        Get
            Return Me.EntryList IsNot Nothing AndAlso Me.EntryList.Count > 0
        End Get
    End Property

    Public Property Status As Byte

#End Region

#Region " Summary "

    Public Function BuildEntryReport() As String

        Dim txt As New StringBuilder

        If Me.EntryList IsNot Nothing Then
            For Each item As String In Me.EntryList
                ' Items need at least three tab-separated fields; shorter ones are skipped and
                ' fields past the third are ignored.
                Dim EntryArray As String() = item.Split(ControlChars.Tab)
                If EntryArray.Length >= 3 Then
                    txt.AppendFormat(StringTable.Lookup(-558897472), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), EntryArray(0), EntryArray(1), EntryArray(2))
                End If
            Next
        End If

        Return txt.ToString

    End Function

    Public Function BuildSummary() As String

        Dim txt As String = String.Empty

        If Me.SummaryList IsNot Nothing Then
            For Each item As String In Me.SummaryList
                ' Only the first two tab-separated fields are used, and the text grows by string
                ' concatenation for each item.
                Dim SummaryArray As String() = item.Split(ControlChars.Tab)
                txt += String.Format(StringTable.Lookup(-558897648), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), SummaryArray(0), SummaryArray(1))
            Next
        End If

        Return txt

    End Function

#End Region

#Region " Directory/File Handling "

    Private Sub DeleteOutputFiles()

        ' The search pattern is the Title without its extension plus a looked-up suffix, matched
        ' inside the log folder.
        Dim File As String = Path.GetFileNameWithoutExtension(Me.Title) & StringTable.Lookup(-558897574)
        For Each ExistingFile As String In Directory.GetFiles(SystemHelper.LogFolder, File)
            ' Each failed delete is recorded through AddError, and the loop goes on to the
            ' remaining files.
            Try
                IO.File.Delete(ExistingFile)
            Catch ex As Exception
                Me.AddError(StringTable.Lookup(-558897235) & ExistingFile, ex.Message)
            End Try
        Next

    End Sub

#End Region

End Class
