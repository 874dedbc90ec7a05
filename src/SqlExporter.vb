' Copies sales rows from a SQL Server query into a local SQLite store and a CSV file, skipping
' rows whose derived key is already stored. ExtractDataSales opens its own SqlConnection from
' ConnectionString and runs SQLQuery. It also relies on the SQLInsert and SQLTransmition commands,
' with their named parameters, already existing. For each row it checks the key with SQLInsert,
' inserts through SQLTransmition, then writes a CSV line built partly from the parameter values it
' just set. Dispose releases the SQLite commands and connection.
Imports System.Data.SQLite
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions

Public NotInheritable Class SqlExporter : Implements IDisposable

#Region " Constructor "

    ''' <summary>
    ''' The report source and customer number are read from settings at construction; the customer
    ''' number ends every CSV row.
    ''' </summary>
    Public Sub New()

        Me.ReportSource = SystemHelper.SettingsStore(StringTable.Lookup(-558894187))
        Me.CustomerNumber = SystemHelper.SettingsStore(StringTable.Lookup(-558894103))

    End Sub

#End Region

#Region " Local Variables "

    Private IsDisposed As Boolean

    ''' <summary>
    ''' Owned by this instance and disposed in ReleaseResources after the two commands that use it.
    ''' </summary>
    Private Connection As SQLiteConnection

    ''' <summary>
    ''' Runs the existence check before each insert; a scalar result below 1 means no record has
    ''' that key yet.
    ''' </summary>
    Private SQLInsert As SQLiteCommand

    ''' <summary>
    ''' Performs the insert; its parameter values are read back when building the CSV row, so they
    ''' must be set before that line is written.
    ''' </summary>
    Private SQLTransmition As SQLiteCommand

    Private ReportSource As String

    Private CustomerNumber As String

    Private Count As Integer

    ''' <summary>
    ''' SQL Server connection string and query used by ExtractDataSales; both must be set before it
    ''' runs.
    ''' </summary>
    Private ConnectionString As String

    Private SQLQuery As String

    ''' <summary>
    ''' Path of the CSV from the latest extraction that returned rows; left unchanged when the query
    ''' returns none.
    ''' </summary>
    Private FileOutputSQL As String

    Private State As Byte = 0

#End Region

#Region " IDisposable Support "

    ''' <summary>
    ''' Commands are disposed before the connection they use, then all three references are cleared;
    ''' the IsDisposed check makes repeated calls do nothing.
    ''' </summary>
    Protected Sub ReleaseResources(ByVal disposing As Boolean)
        If Not Me.IsDisposed Then
            If disposing Then
                If (Me.SQLInsert IsNot Nothing) Then Me.SQLInsert.Dispose()
                If (Me.SQLTransmition IsNot Nothing) Then Me.SQLTransmition.Dispose()
                If (Me.Connection IsNot Nothing) Then Me.Connection.Dispose()
                Me.SQLInsert = Nothing
                Me.SQLTransmition = Nothing
                Me.Connection = Nothing
            End If
            Me.IsDisposed = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns the number of rows newly inserted, not the number read: rows already stored are
    ''' skipped and left out of the CSV. Any exception, including one raised when SQLInsert or
    ''' SQLTransmition is Nothing, is logged, and the count reached so far is returned, leaving a
    ''' partly written CSV in place.
    ''' </summary>
    Private Function ExtractDataSales() As Integer

        Dim RecordCount As Integer = 0

        Dim saleKey As Guid
        Dim saleKeyBytes As Byte()
        Dim value As String()
        Dim salesType As Byte

        Try

            Using cn As New SqlConnection(Me.ConnectionString)

                cn.Open()

                Using cm As New SqlCommand(Me.SQLQuery, cn)

                    Using reader As SqlDataReader = cm.ExecuteReader

                        ' When the query returns no rows, no file is created and the method
                        ' returns 0.
                        If reader.HasRows Then

                            ' The name joins a fixed prefix and suffix around a random id from
                            ' CreateRandomId(16); the writer's False argument overwrites rather
                            ' than appends.
                            Me.FileOutputSQL = Path.Combine(SystemHelper.DataFolder, StringTable.Lookup(-558905849) & Utilities.CreateRandomId(16) & StringTable.Lookup(-558905837))

                            ' The header and every data row below both hold 31 fields in matching
                            ' positions, so a column added to one must be added to the other at
                            ' the same index.
                            Using w As New StreamWriter(Me.FileOutputSQL, False)

                                'Write the headers once
                                w.WriteLine(Utilities.ToCsvLine(
                                    {StringTable.Lookup(-558905756),
                                     StringTable.Lookup(-558905750),
                                     StringTable.Lookup(-558905791),
                                     StringTable.Lookup(-558905775),
                                     StringTable.Lookup(-558905428),
                                     StringTable.Lookup(-558905415),
                                     StringTable.Lookup(-558905450),
                                     StringTable.Lookup(-558905361),
                                     StringTable.Lookup(-558905352),
                                     StringTable.Lookup(-558905388),
                                     StringTable.Lookup(-558905562),
                                     StringTable.Lookup(-558905550),
                                     StringTable.Lookup(-558905580),
                                     StringTable.Lookup(-558905499),
                                     StringTable.Lookup(-558905483),
                                     StringTable.Lookup(-558905478),
                                     StringTable.Lookup(-558905528),
                                     StringTable.Lookup(-558905507),
                                     StringTable.Lookup(-558906207),
                                     StringTable.Lookup(-558906185),
                                     StringTable.Lookup(-558906181),
                                     StringTable.Lookup(-558906229),
                                     StringTable.Lookup(-558906212),
                                     StringTable.Lookup(-558906144),
                                     StringTable.Lookup(-558906134),
                                     StringTable.Lookup(-558906169),
                                     StringTable.Lookup(-558906157),
                                     StringTable.Lookup(-558906336),
                                     StringTable.Lookup(-558906305),
                                     StringTable.Lookup(-558906360),
                                     StringTable.Lookup(-558906339)}))

                                'Ready to write the query results
                                Do While reader.Read()

                                    ' The key is built by formatting the first header column and
                                    ' one other column into one string and hashing it to a Guid;
                                    ' the same key goes to both SQLite commands as bytes and into
                                    ' the CSV as text.
                                    saleKey = Utilities.HashToGuid(String.Format(StringTable.Lookup(-558906257),
                                                                                  reader(StringTable.Lookup(-558905756)),
                                                                                  reader(StringTable.Lookup(-558906243))))

                                    saleKeyBytes = saleKey.ToByteArray

                                    ' Only the key parameter is set before the existence check; a
                                    ' row whose check returns 1 or more is neither inserted,
                                    ' written nor counted.
                                    Me.SQLInsert.Parameters(StringTable.Lookup(-558904788)).Value = saleKeyBytes

                                    'Check if the record has not been created already
                                    If Me.SQLInsert.ExecuteScalar() < 1 Then

                                        ' Three candidate values are cleaned by removing every
                                        ' match of one looked-up pattern; a null column becomes an
                                        ' empty string through ToString.
                                        value = {Regex.Replace(reader(StringTable.Lookup(-558906293)).ToString, StringTable.Lookup(-558906274), String.Empty),
                                                 Regex.Replace(reader(StringTable.Lookup(-558905939)).ToString, StringTable.Lookup(-558906274), String.Empty),
                                                 Regex.Replace(reader(StringTable.Lookup(-558905936)).ToString, StringTable.Lookup(-558906274), String.Empty)}

                                        ' Picks which cleaned value to store: index 2 if it has at
                                        ' least 10 characters, else index 0 if it has at least 10,
                                        ' else index 1 whatever its length. With value(2) at 5
                                        ' characters and value(0) at 10, salesType is 0; with both
                                        ' short, value(1) is stored even when empty.
                                        If value(2) <> String.Empty AndAlso value(2).Length >= 10 Then
                                            salesType = 2
                                        Else
                                            If value(0) <> String.Empty AndAlso value(0).Length >= 10 Then
                                                salesType = 0
                                            Else
                                                salesType = 1
                                            End If
                                        End If

                                        ' Parameters are filled from the current row, mostly as
                                        ' strings through ToString, so null columns are stored as
                                        ' empty strings.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558904788)).Value = saleKeyBytes
                                        ' This one keeps the raw column value, which the CSV row
                                        ' later passes through a format string.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905210)).Value = reader(StringTable.Lookup(-558905977))
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905189)).Value = reader(StringTable.Lookup(-558905962)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905109)).Value = reader(StringTable.Lookup(-558905882)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905094)).Value = reader(StringTable.Lookup(-558905871)).ToString
                                        ' Two columns are merged by JoinNonEmpty into a single
                                        ' parameter.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905142)).Value = Utilities.JoinNonEmpty(reader(StringTable.Lookup(-558905478)).ToString, reader(StringTable.Lookup(-558905919)).ToString)
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905125)).Value = reader(StringTable.Lookup(-558905528)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905297)).Value = reader(StringTable.Lookup(-558905507)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905294)).Value = reader(StringTable.Lookup(-558906207)).ToString
                                        ' Stores the cleaned value chosen by salesType above.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905341)).Value = value(salesType)
                                        ' A null column is stored as 0 rather than DBNull, so the
                                        ' CStr in the CSV row yields a number.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905322)).Value = If(IsDBNull(reader(StringTable.Lookup(-558905898))), 0, reader(StringTable.Lookup(-558905898)))
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905247)).Value = reader(StringTable.Lookup(-558906229)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905227)).Value = reader(StringTable.Lookup(-558906212)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905224)).Value = reader(StringTable.Lookup(-558906144)).ToString
                                        ' Fixed at 0 for every insert and not written to the CSV.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905267)).Value = 0
                                        ' Lowercased before storage, so the CSV, which reads the
                                        ' parameter back, shows the lowercased text too.
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558905251)).Value = reader(StringTable.Lookup(-558906134)).ToString.ToLower
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558904919)).Value = reader(StringTable.Lookup(-558906073)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558904956)).Value = reader(StringTable.Lookup(-558906062)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558904940)).Value = reader(StringTable.Lookup(-558906110)).ToString
                                        Me.SQLTransmition.Parameters(StringTable.Lookup(-558904862)).Value = reader(StringTable.Lookup(-558906088)).ToString

                                        ' The insert runs before the CSV line is written, so a
                                        ' failed insert leaves the row out of the file and ends
                                        ' the extraction through the catch block.
                                        Me.SQLTransmition.ExecuteNonQuery()

                                        ' The first eleven fields come straight from the reader,
                                        ' with the key in third place. Later fields read back the
                                        ' SQLTransmition parameters so the CSV matches what was
                                        ' inserted. The customer number and current application
                                        ' version end each line.
                                        w.WriteLine(Utilities.ToCsvLine(
                                            {reader(StringTable.Lookup(-558905756)).ToString,
                                             reader(StringTable.Lookup(-558906243)).ToString,
                                             saleKey.ToString,
                                             reader(StringTable.Lookup(-558905775)).ToString,
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905428)).ToString),
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905415)).ToString),
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905450)).ToString),
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905361)).ToString),
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905352)).ToString),
                                             Utilities.NormalizeText(reader(StringTable.Lookup(-558905388)).ToString),
                                             reader(StringTable.Lookup(-558905562)).ToString,
                                             String.Format(StringTable.Lookup(-558905996), Me.SQLTransmition.Parameters(StringTable.Lookup(-558905210)).Value),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905189)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905109)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905094)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905142)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905125)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905297)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905294)).Value.ToString),
                                             CStr(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905341)).Value),
                                             CStr(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905322)).Value),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905247)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905227)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905224)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558905251)).Value.ToString),
                                             Utilities.NormalizeText(Me.SQLTransmition.Parameters(StringTable.Lookup(-558904919)).Value.ToString),
                                             CStr(Me.SQLTransmition.Parameters(StringTable.Lookup(-558904956)).Value),
                                             CStr(Me.SQLTransmition.Parameters(StringTable.Lookup(-558904940)).Value),
                                             CStr(Me.SQLTransmition.Parameters(StringTable.Lookup(-558904862)).Value),
                                             Me.CustomerNumber,
                                             SystemHelper.CurrentVersion.ToString}))

                                        ' Counted only after both the insert and the CSV line have
                                        ' succeeded.
                                        RecordCount += 1

                                    End If

                                Loop

                            End Using

                        End If

                    End Using

                End Using

            End Using

        Catch ex As Exception
            ' Errors are logged rather than rethrown, so callers see only a smaller count.
            SystemHelper.Log.Write(ex, StringTable.Lookup(-558906038), 0, False)
        End Try

        Return RecordCount

    End Function

#End Region

End Class
