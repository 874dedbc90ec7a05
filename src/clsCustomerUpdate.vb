Imports System.Text
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Text.RegularExpressions

Public NotInheritable Class clsCustomerUpdate
    Private _customer_file As String

    Private _customer_records As Dictionary(Of Integer, clsCustomerRecord)

    Private _selected_report_source As String

    Private _selected_state As String

    Public Sub New(Index_Report_Source As String, Index_State As String)
        Me._selected_report_source = Index_Report_Source
        Me._selected_state = Index_State
        _customer_file = Path.Combine(SystemHelper.DataFolder, StringTable.Lookup(-558917370))

        Try
            _customer_records = New Dictionary(Of Integer, clsCustomerRecord)()
            If File.Exists(_customer_file) Then
                Dim binaryFormatter As New BinaryFormatter()
                Dim fileReader() As Byte = My.Computer.FileSystem.ReadAllBytes(_customer_file)
                Me._customer_records = DirectCast(binaryFormatter.Deserialize(New MemoryStream(fileReader)), Dictionary(Of Integer, clsCustomerRecord))
            End If
        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-558917350), 0, True)
            Me._customer_records = New Dictionary(Of Integer, clsCustomerRecord)()
        End Try
    End Sub


    Public Sub Extract(strConnection As String, iDB_Type As Byte)
        Select Case iDB_Type

            Case 0
                Extract_Customer_Update_Data_OLEDB(strConnection)

            Case 1
                Extract_Customer_Update_Data_SQL(strConnection)

            Case 2
                Extract_Customer_Update_Data_ODBC(strConnection)

        End Select

    End Sub

    Private Sub Extract_Customer_Update_Data_ODBC(strConnection As String)
        Dim strRecord_Data_Col() As String
        Dim strErr As String = String.Empty
        Dim conTemp As OdbcConnection
        Dim cmdEnum As OdbcCommand
        Dim rdrEnum As OdbcDataReader


        Try
            strErr = StringTable.Lookup(-558917256)
            conTemp = New OdbcConnection(strConnection)

            Using (conTemp)
                cmdEnum = Nothing

                conTemp.Open()

                strErr = String.Empty
                Select Case Me._selected_report_source
                    Case StringTable.Lookup(-558917285)
                        cmdEnum = New OdbcCommand(StringTable.Lookup(-558917962), conTemp)
                        strRecord_Data_Col = {StringTable.Lookup(-558918033), StringTable.Lookup(-558918018), StringTable.Lookup(-558918066), StringTable.Lookup(-558918049), StringTable.Lookup(-558917716), StringTable.Lookup(-558917699), StringTable.Lookup(-558917754), StringTable.Lookup(-558917750), StringTable.Lookup(-558917732), StringTable.Lookup(-558917664)}
                    Case Else
                        strRecord_Data_Col = {String.Empty}
                End Select

                If (cmdEnum IsNot Nothing) Then
                    rdrEnum = cmdEnum.ExecuteReader()

                    Using (rdrEnum)
                        Process_Customer_Records(rdrEnum, strRecord_Data_Col)
                    End Using

                    cmdEnum.Dispose()
                    cmdEnum = Nothing
                End If

            End Using

        Catch ex As Exception
            If (strErr = String.Empty) Then
                SystemHelper.Log.Write(ex, StringTable.Lookup(-558917645), 0, True)
            Else
                SystemHelper.Log.Write(ex, strErr, 0, True)
            End If
        End Try

    End Sub

    Private Sub Extract_Customer_Update_Data_SQL(strConnection As String)
        Dim strSQL As String
        Dim strErr As String = String.Empty
        Dim conTemp As SqlConnection
        Dim cmdEnum As SqlCommand
        Dim rdrEnum As SqlDataReader
        Dim strRecord_Data_Col() As String

        Try
            strErr = StringTable.Lookup(-558917679)
            conTemp = New SqlConnection(strConnection)

            Using (conTemp)
                cmdEnum = Nothing

                conTemp.Open()
                Select Case Me._selected_report_source

                    Case StringTable.Lookup(-558917826)
                        strSQL = StringTable.Lookup(-558917868)
                        strSQL &= StringTable.Lookup(-558918481)
                        strSQL &= StringTable.Lookup(-558918602)
                        strSQL &= StringTable.Lookup(-558918632)
                        strSQL &= StringTable.Lookup(-558918230)
                        strSQL &= StringTable.Lookup(-558918207)

                        strErr = StringTable.Lookup(-558918349)

                        cmdEnum = New SqlCommand(strSQL, conTemp)
                        strErr = StringTable.Lookup(-558918384)
                        strRecord_Data_Col = {StringTable.Lookup(-558893721), StringTable.Lookup(-558918282), StringTable.Lookup(-558918330), StringTable.Lookup(-558918313), String.Empty, StringTable.Lookup(-558919003), StringTable.Lookup(-558918994), StringTable.Lookup(-558918990), StringTable.Lookup(-558906134), StringTable.Lookup(-558919040)}
                    Case Else
                        strRecord_Data_Col = {String.Empty}
                End Select

                If (cmdEnum IsNot Nothing) Then
                    strErr = StringTable.Lookup(-558919024)
                    rdrEnum = cmdEnum.ExecuteReader()

                    Using (rdrEnum)
                        strErr = StringTable.Lookup(-558918923)
                        Process_Customer_Records(rdrEnum, strRecord_Data_Col)
                    End Using

                    strErr = StringTable.Lookup(-558918961)
                    cmdEnum.Dispose()
                    cmdEnum = Nothing
                End If

            End Using

        Catch ex As Exception
            If (strErr = String.Empty) Then
                SystemHelper.Log.Write(ex, StringTable.Lookup(-558919129), 0, True)
            Else
                SystemHelper.Log.Write(ex, strErr, 0, True)
            End If
        End Try

    End Sub

    Private Sub Extract_Customer_Update_Data_OLEDB(strConnection As String)
        Dim strRecord_Data_Col() As String
        Dim cmdEnum As OleDbCommand
        Dim conTemp As OleDbConnection
        Dim strErr As String = String.Empty

        Try
            strErr = StringTable.Lookup(-558919162)
            conTemp = New OleDbConnection(strConnection)

            Using (conTemp)
                cmdEnum = Nothing

                conTemp.Open()
                strErr = String.Empty
                Select Case Me._selected_report_source
                    Case StringTable.Lookup(-558919064), StringTable.Lookup(-558919047)
                        cmdEnum = New OleDbCommand(StringTable.Lookup(-558918735), conTemp)
                        strRecord_Data_Col = {StringTable.Lookup(-558918682), StringTable.Lookup(-558918282), StringTable.Lookup(-558918330), StringTable.Lookup(-558918313), String.Empty, StringTable.Lookup(-558919003), StringTable.Lookup(-558918994), StringTable.Lookup(-558918668), StringTable.Lookup(-558906134), StringTable.Lookup(-558918658)}

                    Case StringTable.Lookup(-558919089)
                        cmdEnum = New OleDbCommand(StringTable.Lookup(-558918705), conTemp)
                        strRecord_Data_Col = {StringTable.Lookup(-558918851), StringTable.Lookup(-558918909), StringTable.Lookup(-558918889), StringTable.Lookup(-558918313), String.Empty, StringTable.Lookup(-558919003), StringTable.Lookup(-558918994), StringTable.Lookup(-558918668), StringTable.Lookup(-558918885), StringTable.Lookup(-558918801)}

                    Case StringTable.Lookup(-558919076)
                        Dim strSQLBuilder As New StringBuilder(StringTable.Lookup(-558918786))

                        strSQLBuilder.Append(StringTable.Lookup(-558919433))

                        cmdEnum = New OleDbCommand(strSQLBuilder.ToString, conTemp)
                        strRecord_Data_Col = {StringTable.Lookup(-558893721), StringTable.Lookup(-558919474), StringTable.Lookup(-558919463), StringTable.Lookup(-558919639), String.Empty, StringTable.Lookup(-558919003), StringTable.Lookup(-558918994), StringTable.Lookup(-558918668), String.Empty, String.Empty}

                    Case StringTable.Lookup(-558918746)
                        cmdEnum = New OleDbCommand(StringTable.Lookup(-558919618), conTemp)
                        strRecord_Data_Col = {StringTable.Lookup(-558919595), StringTable.Lookup(-558905882), StringTable.Lookup(-558919589), StringTable.Lookup(-558919639), String.Empty, StringTable.Lookup(-558905528), StringTable.Lookup(-558905507), StringTable.Lookup(-558919253), StringTable.Lookup(-558912006), StringTable.Lookup(-558919240)}

                    Case Else
                        strRecord_Data_Col = {String.Empty}

                End Select


                If (cmdEnum IsNot Nothing) Then
                    Using rdrEnum As OleDbDataReader = cmdEnum.ExecuteReader()
                        Process_Customer_Records(rdrEnum, strRecord_Data_Col)
                    End Using

                    cmdEnum.Dispose()
                    cmdEnum = Nothing
                End If

            End Using

        Catch ex As Exception
            If (strErr = String.Empty) Then
                SystemHelper.Log.Write(ex, StringTable.Lookup(-558919288), 0, True)
            Else
                SystemHelper.Log.Write(ex, strErr, 0, True)
            End If
        End Try

    End Sub


    Private Sub Process_Customer_Records(DB_Record_Set As Object, strRecord_Data_Col() As String)
        Try
            Dim customerRec As clsCustomerRecord
            Dim strCustomer_Data_Col() As String
            Dim iBit As UInt16
            Dim iCustomer_ID As Integer
            Dim iBit_Pos As Byte
            Dim bEmailsAdded As Boolean = False
            Dim strEmailFile As String = String.Format(StringTable.Lookup(-558919198), SystemHelper.DataFolder, Me._selected_state, DateTime.Now)
            Dim iSequence_No As Integer

            Using SWEMail As New StreamWriter(strEmailFile, False)
                iSequence_No = Integer.MaxValue

                SWEMail.WriteLine(Utilities.ToCsvLine(New String() {StringTable.Lookup(-558906360), StringTable.Lookup(-558893721), StringTable.Lookup(-558919201), StringTable.Lookup(-558919378), StringTable.Lookup(-558919362), StringTable.Lookup(-558919409), StringTable.Lookup(-558919405), StringTable.Lookup(-558919322), StringTable.Lookup(-558919305), StringTable.Lookup(-558919357), StringTable.Lookup(-558905499), StringTable.Lookup(-558905483), StringTable.Lookup(-558905478), StringTable.Lookup(-558905528), StringTable.Lookup(-558905507), StringTable.Lookup(-558906207), StringTable.Lookup(-558906134), StringTable.Lookup(-558919329), StringTable.Lookup(-558928216)}))

                Do While (CBool(CallByName(DB_Record_Set, StringTable.Lookup(-558896781), CallType.Get)))
                    If (IsNumeric(CallByName(DB_Record_Set, StringTable.Lookup(-558928193), CallType.Get, strRecord_Data_Col(0)).ToString.Trim)) Then
                        iBit = 0
                        iCustomer_ID = CInt(CallByName(DB_Record_Set, StringTable.Lookup(-558928256), CallType.Get, strRecord_Data_Col(0)))

                        If (iSequence_No <> iCustomer_ID) Then
                            ReDim strCustomer_Data_Col(9)

                            iSequence_No = iCustomer_ID
                            For iBit_Pos = 0 To 9
                                If (strRecord_Data_Col(iBit_Pos) <> String.Empty) Then
                                    strCustomer_Data_Col(iBit_Pos) = Regex.Replace(CallByName(DB_Record_Set, StringTable.Lookup(-558928256), CallType.Get, strRecord_Data_Col(iBit_Pos)).ToString.Trim.ToUpper, StringTable.Lookup(-558914245), String.Empty)
                                Else
                                    strCustomer_Data_Col(iBit_Pos) = String.Empty
                                End If
                            Next

                            If (strRecord_Data_Col(5) <> String.Empty) Then
                                strCustomer_Data_Col(4) = String.Concat(strCustomer_Data_Col(4), StringTable.Lookup(-558893945)).TrimStart
                                strCustomer_Data_Col(4) &= CallByName(DB_Record_Set, StringTable.Lookup(-558928256), CallType.Get, strRecord_Data_Col(5)).ToString.Trim.ToUpper
                            End If

                            If (Not Me._customer_records.ContainsKey(iSequence_No)) Then
                                customerRec = New clsCustomerRecord() With {
                                .ID = iSequence_No,
                                .FirstName = strCustomer_Data_Col(1),
                                .LastName = strCustomer_Data_Col(2),
                                .Address = strCustomer_Data_Col(3),
                                .City = strCustomer_Data_Col(5),
                                .State = strCustomer_Data_Col(6),
                                .ZipCode = strCustomer_Data_Col(7),
                                .EmailAddress = strCustomer_Data_Col(8),
                                .FollowUpFlag = strCustomer_Data_Col(9)
                                }
                                iBit = 1
                                Me._customer_records.Add(iSequence_No, customerRec)
                            Else
                                customerRec = Me._customer_records.Item(iSequence_No)

                                If (customerRec.FirstName <> strCustomer_Data_Col(1)) Then iBit = iBit Or 2
                                If (customerRec.LastName <> strCustomer_Data_Col(2)) Then iBit = iBit Or 4
                                If (customerRec.Address <> strCustomer_Data_Col(3)) Then iBit = iBit Or 8
                                If (customerRec.City <> strCustomer_Data_Col(5)) Then iBit = iBit Or 16
                                If (customerRec.State <> strCustomer_Data_Col(6)) Then iBit = iBit Or 32
                                If (customerRec.ZipCode <> strCustomer_Data_Col(7)) Then iBit = iBit Or 64
                                If (customerRec.EmailAddress <> strCustomer_Data_Col(8)) Then iBit = iBit Or 128
                                If (customerRec.FollowUpFlag <> strCustomer_Data_Col(9)) Then iBit = iBit Or 256
                            End If

                            If (iBit <> 0) Then
                                bEmailsAdded = True
                                SWEMail.WriteLine(Utilities.ToCsvLine(New String() {Me._selected_state, CStr(iSequence_No), customerRec.FirstName, customerRec.LastName, customerRec.Address, customerRec.City, customerRec.State, customerRec.ZipCode, customerRec.EmailAddress, customerRec.FollowUpFlag, strCustomer_Data_Col(1), strCustomer_Data_Col(2), strCustomer_Data_Col(3), strCustomer_Data_Col(4), strCustomer_Data_Col(5), strCustomer_Data_Col(6), strCustomer_Data_Col(7), strCustomer_Data_Col(8), CStr(iBit)}))

                                If ((iBit And 2) > 0) Then customerRec.FirstName = strCustomer_Data_Col(1)
                                If ((iBit And 4) > 0) Then customerRec.LastName = strCustomer_Data_Col(2)
                                If ((iBit And 8) > 0) Then customerRec.Address = strCustomer_Data_Col(3)
                                If ((iBit And 16) > 0) Then customerRec.City = strCustomer_Data_Col(5)
                                If ((iBit And 32) > 0) Then customerRec.State = strCustomer_Data_Col(6)
                                If ((iBit And 64) > 0) Then customerRec.ZipCode = strCustomer_Data_Col(7)
                                If ((iBit And 128) > 0) Then customerRec.EmailAddress = strCustomer_Data_Col(8)
                                If ((iBit And 256) > 0) Then customerRec.FollowUpFlag = strCustomer_Data_Col(9)
                            End If
                        End If
                    End If
                Loop
            End Using

            If (bEmailsAdded) Then
                Save_CustomerMatch_InFile_Format()

                Using ftpTransfer As New FtpConnection()
                    ftpTransfer.Host = SystemHelper.SettingsFile.GetValue(StringTable.Lookup(-558909815))
                    ftpTransfer.User = SystemHelper.SettingsFile.GetValue(StringTable.Lookup(-558928235))
                    ftpTransfer.Password = SystemHelper.SettingsFile.GetValue(StringTable.Lookup(-558928150))
                    ftpTransfer.Upload(strEmailFile)
                End Using
            End If

            Dim strFilenames() As String = Directory.GetFiles(SystemHelper.DataFolder, StringTable.Lookup(-558928181))
            Dim iFile As Integer = 0

            Do While (iFile < strFilenames.Length)
                File.Delete(strFilenames(iFile))
                iFile += 1
            Loop

        Catch ex As Exception
            SystemHelper.Log.Write(ex, StringTable.Lookup(-558928339), 0, True)
        End Try

    End Sub

    Private Sub Save_CustomerMatch_InFile_Format()
        Try
            If (File.Exists(_customer_file)) Then
                File.Delete(_customer_file)
            End If

            Dim binaryFormatter As New BinaryFormatter()
            Using memoryStream As New MemoryStream()
                binaryFormatter.Serialize(memoryStream, Me._customer_records)
                Using fWriter As New BinaryWriter(File.Open(_customer_file, FileMode.Create, FileAccess.ReadWrite, FileShare.None))
                    fWriter.Write(memoryStream.GetBuffer())
                End Using
            End Using

        Catch e1 As Exception
            SystemHelper.Log.Write(e1, StringTable.Lookup(-558928369), 0, True)
        End Try

    End Sub

    <Serializable> Private NotInheritable Class clsCustomerRecord
        Friend ID As Integer
        Friend FirstName, LastName, Address, City, State, ZipCode, EmailAddress, FollowUpFlag As String

        Public Sub New()

        End Sub
    End Class

End Class
