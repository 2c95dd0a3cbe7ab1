Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Windows.Forms

''' <summary>
''' Wraps one SQL Server Compact connection and one data adapter. It loads a query's rows into
''' DataTables, either all at once or in pages tracked by FetchLimit, and writes edits back through
''' builder-generated commands, optionally inside a transaction. It also moves table contents to and
''' from XML files, files to and from byte-array columns, and whole files through RC2 encryption.
''' Most operations catch their exceptions and record them in the shared Errors object, so callers
''' check Errors after a call instead of relying on exceptions.
''' </summary>
Public Class SSDataCompact

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Builds the connection string from the file path and password and applies it to the shared
    ''' connection at once, so GetData and BeginTransaction can use SSConnection without further
    ''' setup. Max Database Size is in megabytes, and Temp Path=. puts the engine's temporary file
    ''' in the process's current directory.
    ''' </summary>
    Public Sub New(ByVal Location As String, Optional ByVal Key As String = "")
        SSConnectionString = "Data Source=" & Location & ";Password=" & Key & ";Encrypt=False;Max Database Size=4091;Temp Path=."
        SSConnection.ConnectionString = SSConnectionString
    End Sub
    ''' <summary>
    ''' The Boolean is concatenated in its string form, True or False, as the Async Mode keyword.
    ''' The Async property's backing field is not set by this overload.
    ''' </summary>
    Public Sub New(ByVal Location As String, ByVal [ASync] As Boolean, Optional ByVal Key As String = "")
        SSConnectionString = "Data Source=" & Location & ";Password=" & Key & ";Encrypt=False;Async Mode=" & [ASync]
        SSConnection.ConnectionString = SSConnectionString
    End Sub
#Region "Properties"
    Private SSConnectionString As String
    ''' <summary>
    ''' Setting this changes only the stored string. GetData copies it onto the connection on its
    ''' next run, and BeginTransaction copies it when it has to create the select command.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return SSConnectionString
        End Get
        Set(ByVal value As String)
            SSConnectionString = value
        End Set
    End Property
    ''' <summary>
    ''' Rows delivered by the most recent fetch. Requery steps StartRow back by this amount to
    ''' reload the same page. Assigning Nothing to this Integer stores 0.
    ''' </summary>
    Private SSPreviousRecorReturnedCount As Integer
    Public ReadOnly Property PreviousRecordReturnedCount
        Get
            Return SSPreviousRecorReturnedCount
        End Get
    End Property
    Private SSAsync As Boolean = False
    Public Property [Async]() As Boolean
        Get
            Return SSAsync
        End Get
        Set(ByVal value As Boolean)
            SSAsync = value
        End Set
    End Property
    Private SSSelectCommand As String
    Public Property SelectCommand() As String
        Get
            Return SSSelectCommand
        End Get
        Set(ByVal value As String)
            SSSelectCommand = value
        End Set
    End Property
    ''' <summary>
    ''' After a paged GetData this holds the position just past the last row delivered: StartRow
    ''' before the fill plus the rows returned. For example, StartRow 20 with 10 rows gives 30.
    ''' FetchNext uses it as the offset of the next page.
    ''' </summary>
    Private SSRecordsReturned As Integer
    Public ReadOnly Property RecordsReturned() As Integer
        Get
            Return SSRecordsReturned
        End Get
    End Property
    ''' <summary>
    ''' Loads the page that follows the one in the table passed in. It needs a prior paged GetData,
    ''' so the adapter's select command and FetchLimit are already set. The offset is read before
    ''' the counter grows by the row count of the caller's old table, and only then is the table
    ''' replaced. Trace with RecordSize 10 after GetData returned rows 0-9: the fill starts at 10,
    ''' the counter becomes 20, and the caller receives rows 10-19.
    ''' </summary>
    Public Sub FetchNext(ByRef SSTable As DataTable)
        Try
            Dim ds As New DataSet
            ' Fill with a start record and a maximum count still runs the whole query and skips
            ' rows up to the start. SourceTable only names the DataTable created inside ds, which
            ' is why Tables(0) is read next.
            SSAdapt.Fill(ds, SSRecordsReturned, SSResultLimits.RecordSize, SSResultLimits.SourceTable)
            SSRecordsReturned += SSTable.Rows.Count
            SSTable = ds.Tables(0)
            SSPreviousRecorReturnedCount = SSTable.Rows.Count
            ' A short page marks the end. A full page leaves EOF False even when it ends exactly
            ' on the last row. For example, with 20 rows and RecordSize 10 the pages are 10, 10
            ' and then 0, and only the empty third fetch sets EOF.
            If SSPreviousRecorReturnedCount <> SSResultLimits.RecordSize Then
                SSEOF = True
            Else
                SSEOF = False
            End If
            ' StartRow is clamped to the row count taken by the last GetData, so it never points
            ' past the end of the result set.
            SSResultLimits.StartRow = SSResultLimits.StartRow + SSTable.Rows.Count
            If SSResultLimits.StartRow > SSRecordCount Then
                SSResultLimits.StartRow = SSRecordCount
            End If
            SSError.HasErrors = False
            SSError.Description = String.Empty
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Fill the DataTable"
            SSError.Message = ex.Message()
            SSTable = Nothing
            SSPreviousRecorReturnedCount = Nothing
        End Try
    End Sub
    Private SSError As SSErrors
    Public ReadOnly Property Errors() As SSErrors
        Get
            Return SSError
        End Get
    End Property
    ''' <summary>
    ''' Rewinds StartRow by the size of the last page, never below 0, and reruns a paged GetData,
    ''' which recounts the rows and refetches from that point. Example: StartRow 30 after a 10-row
    ''' page becomes 20, and rows 20-29 are loaded again.
    ''' </summary>
    Public Function Requery(ByVal SSTable As DataTable) As DataTable
        Try
            SSResultLimits.StartRow = SSResultLimits.StartRow - PreviousRecordReturnedCount
            If SSResultLimits.StartRow < 0 Then SSResultLimits.StartRow = 0
            ' GetData reports failures through SSError rather than by throwing, which is why the
            ' flag is checked again after the Try.
            SSTable = GetData(SSTable, True)
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Requery the Source."
            SSError.Message = ex.Message()
            Return New DataTable
        End Try
        If SSError.HasErrors = True Then
            SSError.Description = "The following error has occurred attempting to Requery the Source."
            Return New DataTable
        Else
            Return SSTable
        End If
    End Function
    Private SSTransaction As SqlCeTransaction
    Private SSConnection As New SqlCeConnection
    ''' <summary>
    ''' Declared WithEvents so the RowUpdating and RowUpdated handlers below can forward the
    ''' adapter's per-row events during Update.
    ''' </summary>
    Private WithEvents SSAdapt As New SqlCeDataAdapter
    ''' <summary>
    ''' Requires the SelectCommand property to be set. It derives the update, insert and delete
    ''' commands from the select, opens the connection, starts a transaction and enlists all four
    ''' commands in it. The connection then stays open until EndTransaction, and GetData skips its
    ''' own Open and Close while SSUsingTrans is True.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            Try
                ' On a fresh adapter SelectCommand is Nothing, so this assignment throws, and the
                ' Catch creates the command and binds it to the connection.
                SSAdapt.SelectCommand.CommandText = Me.SSSelectCommand
            Catch
                SSConnection.ConnectionString = SSConnectionString
                SSAdapt.SelectCommand = New SqlCeCommand
                SSAdapt.SelectCommand.CommandText = SSSelectCommand
                SSAdapt.SelectCommand.Connection = SSConnection
            End Try

            ' The command builder generates the write commands from the select text. This requires
            ' the select to read a single table that has a primary key.
            Dim cmb As New SqlCeCommandBuilder(SSAdapt)
            With SSAdapt
                .UpdateCommand = cmb.GetUpdateCommand()
                .InsertCommand = cmb.GetInsertCommand()
                .DeleteCommand = cmb.GetDeleteCommand()
                SSConnection.Open()
                SSTransaction = SSConnection.BeginTransaction
                .UpdateCommand.Transaction = SSTransaction
                .DeleteCommand.Transaction = SSTransaction
                .InsertCommand.Transaction = SSTransaction
                .SelectCommand.Transaction = SSTransaction
            End With
            SSUsingTrans = True
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Begin a Transaction."
            SSError.Message = ex.Message()
            Return
        End Try
        SSError.HasErrors = False
        SSError.Description = String.Empty
        SSError.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Commits by default and rolls back when Commit is False, then closes the connection and
    ''' clears the transaction flag. The adapter's commands keep their Transaction reference;
    ''' ReleaseTransaction clears those.
    ''' </summary>
    Public Sub EndTransaction(Optional ByVal Commit As Boolean = True)
        Try
            Select Case Commit
                Case True
                    SSTransaction.Commit()
                Case False
                    SSTransaction.Rollback()
            End Select
            SSConnection.Close()
            SSUsingTrans = False
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to End a Transaction."
            SSError.Message = ex.Message()
            Return
        End Try
        SSError.HasErrors = False
        SSError.Description = String.Empty
        SSError.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Pushes the table's added, changed and deleted rows through the commands generated in
    ''' BeginTransaction or SetTransaction. GetData creates only the select command. Each row raises
    ''' BeforeUpdate and AfterUpdate through the handlers at the end of the class.
    ''' </summary>
    Public Sub Update(ByVal SSTable As DataTable)
        Try
            SSAdapt.Update(SSTable)
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Update the Source."
            SSError.Message = ex.Message()
            Return
        End Try
        SSError.HasErrors = False
        SSError.Description = String.Empty
        SSError.Message = String.Empty
    End Sub
    Private SSUsingTrans As Boolean = False
    ''' <summary>
    ''' Exposes the live connection so a second instance can join the same transaction through
    ''' SetTransaction.
    ''' </summary>
    Public ReadOnly Property Connection()
        Get
            Return SSConnection
        End Get
    End Property
    ''' <summary>
    ''' Lets a caller copy one instance's transaction into another before calling SetTransaction,
    ''' which enlists the adapter's commands in whatever this property holds.
    ''' </summary>
    Public Property Transaction()
        Set(ByVal value)
            SSTransaction = value
        End Set
        Get
            Return SSTransaction
        End Get
    End Property
    ''' <summary>
    ''' Neither commits nor rolls back nor closes anything; it only detaches the transaction from
    ''' the flag and the commands. If BeginTransaction or SetTransaction never ran, the write
    ''' commands are Nothing, and the resulting exception is recorded as an error.
    ''' </summary>
    Public Sub ReleaseTransaction()
        Try
            SSUsingTrans = False
            SSTransaction = Nothing
            With SSAdapt
                .UpdateCommand.Transaction = Nothing
                .DeleteCommand.Transaction = Nothing
                .InsertCommand.Transaction = Nothing
                .SelectCommand.Transaction = Nothing
            End With
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Release the Transaction."
            SSError.Message = ex.Message()
            Return
        End Try
        SSError.HasErrors = False
        SSError.Description = String.Empty
        SSError.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Joins an externally managed transaction. The usual order is to set Transaction from the
    ''' owning instance, then pass that instance's Connection here. The connection is not opened
    ''' here, and because SSUsingTrans becomes True, GetData will not open or close it either.
    ''' </summary>
    Public Sub SetTransaction(ByVal Connection As SqlCeConnection)
        Try
            Try
                With Me
                    SSConnection = Connection
                    ' SSConnection is assigned before the command is touched, so the connection is
                    ' adopted on both paths. When SelectCommand is Nothing, the Catch builds the
                    ' command.
                    .SSAdapt.SelectCommand.CommandText = SSSelectCommand
                    .SSAdapt.SelectCommand.Connection = SSConnection
                End With
            Catch
                SSConnection = Connection
                SSAdapt.SelectCommand = New SqlCeCommand
                SSAdapt.SelectCommand.CommandText = SSSelectCommand
                SSAdapt.SelectCommand.Connection = SSConnection
            End Try
            Dim cmb As New SqlCeCommandBuilder(SSAdapt)
            With SSAdapt
                .UpdateCommand = cmb.GetUpdateCommand()
                .InsertCommand = cmb.GetInsertCommand()
                .DeleteCommand = cmb.GetDeleteCommand()
                .UpdateCommand.Transaction = SSTransaction
                .DeleteCommand.Transaction = SSTransaction
                .InsertCommand.Transaction = SSTransaction
                .SelectCommand.Transaction = SSTransaction
            End With
            SSUsingTrans = True
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to structure an Externally Managed Transaction."
            SSError.Message = ex.Message()
            Return
        End Try
        SSError.HasErrors = False
        SSError.Description = String.Empty
        SSError.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Holds SourceTable, RecordSize and StartRow for paging. Callers set SourceTable and
    ''' RecordSize before a paged GetData, and every paged fetch, including the XML reader, advances
    ''' StartRow.
    ''' </summary>
    Private SSResultLimits As SSResultLimitValues
    Public Property FetchLimit() As SSResultLimitValues
        Get
            Return SSResultLimits
        End Get
        Set(ByVal value As SSResultLimitValues)
            SSResultLimits = value
        End Set
    End Property
    ''' <summary>
    ''' Counted by reading the entire result set in GetData, and used as the upper bound for
    ''' StartRow.
    ''' </summary>
    Private SSRecordCount As Long
    Public ReadOnly Property Count() As Long
        Get
            Return SSRecordCount
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Validates the inputs, creates a fresh select command unless a transaction is active,
    ''' attaches any pending parameters, and counts the result rows with a reader pass. It then
    ''' fills either one page, when LimitRecords is True, or every row. Failures come back as an
    ''' empty new DataTable with Errors set, not as exceptions.
    ''' </summary>
    Public Function GetData(ByVal SSTable As DataTable, Optional ByVal LimitRecords As Boolean = False) As DataTable
        If SelectCommand = String.Empty Then
            SSError.HasErrors = True
            SSError.Description = "No SelectCommand Specified"
            SSError.Message = String.Empty
            Return New DataTable
        End If
        If LimitRecords Then
            ' Nothing on the Integer RecordSize means 0, so a page size of zero is rejected like a
            ' missing table name.
            If SSResultLimits.SourceTable = String.Empty Or SSResultLimits.RecordSize = Nothing Then
                SSError.HasErrors = True
                SSError.Description = "No Table Specified or FetchLimit is Not Defined"
                SSError.Message = String.Empty
                Return New DataTable
            End If
        End If
        Try
            ' Setting the string on an open connection, as during a transaction, throws. The empty
            ' Catch lets the open connection be kept as it is.
            SSConnection.ConnectionString = SSConnectionString
        Catch
        End Try
        ' Inside a transaction the command built by BeginTransaction or SetTransaction is reused,
        ' so it keeps its Transaction assignment.
        If SSUsingTrans = False Then
            SSAdapt.SelectCommand = New SqlCeCommand
            SSAdapt.SelectCommand.CommandText = SSSelectCommand
            SSAdapt.SelectCommand.Connection = SSConnection
        End If
        ' The table passed in must not be Nothing. In paged mode it is emptied but a new table
        ' from the DataSet is returned instead. In full mode the same table is filled and returned
        ' with its columns kept.
        SSTable.Rows.Clear()
        Try
            ' Parameters queued through the Parameters property are moved to the select command.
            ' The holding collection is cleared first, so the same parameter objects can join the
            ' command's collection. With no parameters the array has length 0 and nothing is
            ' added. They apply only to this query, so callers queue them again before the next
            ' GetData.
            Dim sqlParams(SSParameters.Count - 1) As SqlCeParameter
            SSParameters.CopyTo(sqlParams, 0)
            SSParameters.Clear()
            SSAdapt.SelectCommand.Parameters.AddRange(sqlParams)
        Catch
        End Try
        'Attempt to get the current record count.
        Try
            ' Runs the query once just to count its rows. The fill below runs it a second time.
            SSRecordCount = 0
            With SSAdapt.SelectCommand
                Try
                    If Not SSUsingTrans Then
                        SSConnection.Open()
                    End If
                    Dim cmdReader As SqlCeDataReader = .ExecuteReader
                    While cmdReader.Read
                        SSRecordCount += 1
                    End While
                    If SSUsingTrans = False Then
                        SSConnection.Close()
                    End If
                    cmdReader.Close()
                    cmdReader = Nothing

                Catch
                    SSConnection.Close()
                End Try
            End With
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Fill the DataTable"
            SSError.Message = ex.Message()
            SSPreviousRecorReturnedCount = Nothing
            Return New DataTable
        End Try
        SSRecordsReturned = 0
        If LimitRecords = True Then
            Try
                Dim ds As New DataSet
                ' Fetches RecordSize rows starting at StartRow. As with FetchNext, the adapter
                ' skips the earlier rows of the full result.
                SSAdapt.Fill(ds, SSResultLimits.StartRow, SSResultLimits.RecordSize, SSResultLimits.SourceTable)
                SSTable = ds.Tables(0)
                SSError.HasErrors = False
                SSError.Description = String.Empty
                SSError.Message = String.Empty
                ' Example with 25 rows and RecordSize 10, StartRow 20: 5 rows return,
                ' SSRecordsReturned becomes 25, StartRow becomes 25, and EOF is True because 5
                ' differs from 10. From StartRow 0, 10 rows return, StartRow becomes 10, and EOF
                ' is False.
                SSRecordsReturned = SSRecordsReturned + SSResultLimits.StartRow + SSTable.Rows.Count
                SSPreviousRecorReturnedCount = SSTable.Rows.Count
                SSResultLimits.StartRow = SSResultLimits.StartRow + SSTable.Rows.Count
                If SSResultLimits.StartRow > SSRecordCount Then
                    SSResultLimits.StartRow = SSRecordCount
                End If

                If SSPreviousRecorReturnedCount <> SSResultLimits.RecordSize Then
                    SSEOF = True
                Else
                    SSEOF = False
                End If
                Return SSTable
            Catch ex As Exception
                SSError.HasErrors = True
                SSError.Description = "The following error has occurred attempting to Fill the DataTable"
                SSError.Message = ex.Message()
                SSPreviousRecorReturnedCount = Nothing
                Return New DataTable
            End Try
        Else
            Try
                Try
                    ' Any error while assigning the transaction is ignored so that the full fill
                    ' still runs.
                    If SSUsingTrans = False Then
                        SSAdapt.SelectCommand.Transaction = SSTransaction
                    End If
                Catch
                End Try
                ' Fills the caller's table with every row. The adapter opens and closes the
                ' connection itself when it is closed.
                SSAdapt.Fill(SSTable)
                SSError.HasErrors = False
                SSError.Description = String.Empty
                SSError.Message = String.Empty
                SSPreviousRecorReturnedCount = SSTable.Rows.Count
                ' In full mode EOF is still judged against RecordSize. For example, 42 rows with
                ' RecordSize 10 give True.
                If SSPreviousRecorReturnedCount <> SSResultLimits.RecordSize Then
                    SSEOF = True
                Else
                    SSEOF = False
                End If
                Return SSTable

            Catch ex As Exception
                SSError.HasErrors = True
                SSError.Description = "The following error has occurred attempting to Fill the DataTable"
                SSError.Message = ex.Message()
                SSPreviousRecorReturnedCount = Nothing
                Return New DataTable
            End Try
        End If
    End Function
#Region "BLOB Support"
    ''' <summary>
    ''' Reads each file into a byte array and stores it in the row at the same index, so
    ''' SourceLocations(i) goes to DestinationRows(i). A failing file records its error and the loop
    ''' moves on. HasErrors stays True once set, and the message reflects the last failure. Rows
    ''' change only in memory until Update runs.
    ''' </summary>
    Public Sub SaveBLOB(ByRef DestinationRows As List(Of DataRow), ByVal DestinationColumnName As String, ByVal SourceLocations As List(Of String))
        Dim BlobErrors As New SSErrors
        Dim loc As String = String.Empty
        Dim I As Integer
        BlobErrors.HasErrors = False
        BlobErrors.Description = String.Empty
        BlobErrors.Message = String.Empty
        For Each itm As String In SourceLocations
            Try
                loc = itm
                Dim fs As FileStream = New FileStream(loc, FileMode.Open, FileAccess.Read)
                Dim array(-1) As Byte
                Dim r As BinaryReader = New BinaryReader(fs)
                ' FileLen returns a Long that is narrowed to Integer for ReadBytes, so a length
                ' beyond that range raises an overflow that lands in the Catch.
                array = r.ReadBytes(FileLen(loc))
                DestinationRows(I)(DestinationColumnName) = array
                fs.Dispose()
                r.Close()
            Catch ex As Exception
                BlobErrors.HasErrors = True
                BlobErrors.Description = "The following error has occurred attempting to save the BLOB."
                BlobErrors.Message = ex.Message
                SSError = BlobErrors
            End Try
            ' Lets the UI process messages between files during long batches.
            Application.DoEvents()
            I += 1
        Next
        SSError = BlobErrors
    End Sub
#End Region
#Region "Read Table from XML"
    ''' <summary>
    ''' Rebuilds rows from the layout the XML writers produce: a Records root, one element per row
    ''' named TableName, and children named ELEMENT plus the column name. Each call reopens the file
    ''' and scans from the start. Records before FetchLimit.StartRow are skipped, and the call
    ''' returns after RecordSize records with StartRow advanced. OutputTable must already have
    ''' matching columns.
    ''' </summary>
    Public Function ReadTableFromXMLFile(ByVal OutputTable As DataTable, ByVal SourceFile As String, ByVal TableName As String) As DataTable
        OutputTable.Rows.Clear()
        Dim x As XmlReader
        Try
            Dim settings As New XmlReaderSettings
            Dim firstrec As Boolean = True
            With settings
                .IgnoreWhitespace = True
                .IgnoreProcessingInstructions = True
                .IgnoreComments = True
            End With
            Dim strNodeName As String = String.Empty
            Dim strNodeValue As String = String.Empty
            Dim SkipRecord As Boolean = False
            ' Holds the zero-based index of the current record as text. The arithmetic and
            ' comparisons below convert it to a number each time.
            Dim targetRow As String = 0
            Dim drRow As DataRow = Nothing
            Dim skipEOF As Boolean = False
            x = XmlReader.Create(SourceFile, settings)
            Do While x.Read
                firstrec = True
                ' The jump to the first record element happens once. Later passes rely on the
                ' outer Read moving onto the element after the consumed record.
                If skipEOF = False Then
                    Try
                        ' Returns False when the file has no such element, which leads to the Else
                        ' branch: an empty table, EOF True and StartRow reset to 0.
                        SkipRecord = x.ReadToFollowing(TableName)
                    Catch
                        SSEOF = True
                        SSResultLimits.StartRow = Nothing
                        SSRecordsReturned = Nothing
                        SSError.Description = String.Empty
                        SSError.HasErrors = False
                        SSError.Message = String.Empty
                        Return OutputTable
                    End Try
                    skipEOF = True
                End If
                If SkipRecord Then
                    Dim bypassReadStart As Boolean = False
                    Try
                        Dim subr As XmlReader = x.ReadSubtree
                        drRow = OutputTable.NewRow
                        Do While subr.Read
                            ' After the last record the outer Read lands on a node that is not a
                            ' record, such as the closing Records tag, so the first node of the
                            ' subtree detects the end of data.
                            If firstrec Then
                                If subr.Name <> TableName Then
                                    SSRecordsReturned = OutputTable.Rows.Count
                                    SSError.Description = String.Empty
                                    SSError.HasErrors = False
                                    SSError.Message = String.Empty
                                    SSEOF = True
                                    Return OutputTable
                                Else
                                    firstrec = False
                                End If
                            End If
                            ' StartRow <> Nothing means StartRow is not 0. A record whose index is
                            ' below StartRow has its subtree skipped, and Exit Try jumps past
                            ' Rows.Add, so it is counted but not kept. With StartRow 20, records
                            ' 0-19 are dropped.
                            If SSResultLimits.StartRow <> Nothing And SSResultLimits.StartRow > targetRow Then
                                subr.Skip()
                                Exit Try
                            Else
                                If bypassReadStart = False Then
                                    ' Steps past the record's own start tag so the loop sees only
                                    ' its column elements.
                                    subr.ReadStartElement()
                                    bypassReadStart = True
                                End If
                                If subr.NodeType = XmlNodeType.Element Then
                                    ' Drops the seven-character prefix, so ELEMENTPrice becomes
                                    ' Price.
                                    strNodeName = Microsoft.VisualBasic.Right(subr.Name, Len(subr.Name) - Len("ELEMENT"))
                                ElseIf subr.NodeType = XmlNodeType.Text Then
                                    strNodeValue = subr.Value
                                Else
                                    strNodeName = String.Empty
                                    strNodeValue = String.Empty
                                End If
                                ' A column is set once a text node follows its element name. Empty
                                ' elements never produce text, matching the writers, which omit
                                ' empty values, so those columns keep their defaults.
                                If strNodeName <> String.Empty And strNodeValue <> String.Empty Then
                                    Dim B() As Byte
                                    Try
                                        ' Base64 text is longer than the bytes it decodes to, so a
                                        ' buffer sized from the text length is large enough, and
                                        ' it is trimmed to the decoded count afterwards. For
                                        ' example, 8 characters give a 9-byte buffer, decode to at
                                        ' most 6 bytes, and end as B(0 To 5).
                                        If drRow.Table.Columns.Item(strNodeName).DataType.Name = "Byte[]" Then
                                            Dim Index As Integer = 0
                                            Dim Count As Integer = subr.Value.Length
                                            Dim Send As Integer = 0
                                            ReDim Preserve B(Send + Count)
                                            Send = subr.ReadContentAsBase64(B, Index, Count)
                                            ReDim Preserve B(Send - 1)
                                            drRow.Item(strNodeName) = B
                                        Else
                                            ' The DataRow converts the text to the column's type.
                                            ' A failed conversion ends the whole read with an
                                            ' empty table and an error.
                                            drRow.Item(strNodeName) = strNodeValue
                                        End If
                                    Catch exI As Exception
                                        SSError.Description = "The following error has occurred attempting to read the XML File"
                                        SSError.Message = exI.Message
                                        SSError.HasErrors = True
                                        SSRecordsReturned = Nothing
                                        Return New DataTable
                                    End Try
                                    strNodeName = String.Empty
                                    strNodeValue = String.Empty
                                End If
                            End If
                        Loop
                        OutputTable.Rows.Add(drRow)
                        drRow = Nothing
                    Catch ex As Exception
                        SSError.Description = String.Empty
                        SSError.HasErrors = False
                        SSError.Message = String.Empty
                        SSEOF = True
                        skipEOF = False
                        Return OutputTable
                    End Try
                Else
                    SSEOF = True
                    SSResultLimits.StartRow = Nothing
                    SSRecordsReturned = Nothing
                    SSError.Description = String.Empty
                    SSError.HasErrors = False
                    SSError.Message = String.Empty
                    Return OutputTable
                End If
                targetRow += 1
                ' Checks after each record whether a full page has been gathered. With StartRow 20
                ' and RecordSize 10, record 29 makes targetRow 30, and 30 - 20 = 10, so StartRow
                ' becomes 30 and 10 rows return with EOF False. With RecordSize 0 the whole file
                ' is read.
                If SSResultLimits.RecordSize <> Nothing And targetRow > SSResultLimits.StartRow Then
                    If targetRow - SSResultLimits.StartRow = SSResultLimits.RecordSize Then
                        SSResultLimits.StartRow = targetRow
                        SSRecordsReturned = OutputTable.Rows.Count
                        SSError.Description = String.Empty
                        SSError.HasErrors = False
                        SSError.Message = String.Empty
                        SSEOF = False
                        Return OutputTable
                    End If
                End If
            Loop
        Catch e As Exception
            SSError.Description = "The following error has occurred attempting to read the XML File"
            SSError.Message = e.Message()
            SSError.HasErrors = True
            Return New DataTable
        Finally
            ' Runs on every exit, including the Returns inside the loop, so the file is always
            ' released.
            If x IsNot Nothing Then x.Close()
        End Try
        ' Reached when the reader runs out of nodes, so everything read so far is returned and EOF
        ' is True.
        SSRecordsReturned = OutputTable.Rows.Count
        SSError.Description = String.Empty
        SSError.HasErrors = False
        SSError.Message = String.Empty
        SSEOF = True
        Return OutputTable
    End Function
#End Region
    ''' <summary>
    ''' Shared by database paging and XML paging, so it reflects whichever fetch ran last.
    ''' </summary>
    Private SSEOF As Boolean
    Public ReadOnly Property EOF()
        Get
            Return SSEOF
        End Get
    End Property
#Region "Write Table to XML"
    ''' <summary>
    ''' Writes the whole table in one pass, replacing any existing file, in the layout
    ''' ReadTableFromXMLFile expects. Values whose text form is empty, including DBNull, are left
    ''' out. Values are looked up by Caption, which equals ColumnName unless a caption was set.
    ''' </summary>
    Public Sub WriteTableToXMLFile(ByVal DestinationFile As String, ByVal SourceTable As DataTable, ByVal TableName As String)
        Dim settings As New XmlWriterSettings

        Try
            With settings
                .Indent = True
            End With
            Dim w As XmlWriter
            Dim nodeName As String = String.Empty
            Dim nodeValue As String = String.Empty

            w = XmlWriter.Create(DestinationFile, settings)
            w.WriteStartDocument()
            w.WriteStartElement("Records")

            For Each row As DataRow In SourceTable.Rows
                w.WriteStartElement(TableName)
                For Each dc As DataColumn In row.Table.Columns
                    nodeName = dc.ColumnName
                    nodeValue = row.Item(dc.Caption).ToString

                    If nodeValue <> String.Empty Then
                        w.WriteStartElement("ELEMENT" & nodeName)
                        Select Case dc.DataType.Name
                            Case Is = "Byte[]"
                                Dim chunkSize As Integer = 500, bytesRead As Integer = 0
                                Dim bArr As Byte() = row.Item(dc.Caption)
                                While bytesRead < bArr.Length
                                    ' Byte arrays are written as base64 in pieces of at most 500
                                    ' bytes. For example, 1234 bytes go out as 500, 500 and 234.
                                    If chunkSize > bArr.Length - bytesRead Then chunkSize = bArr.Length - bytesRead
                                    w.WriteBase64(bArr, bytesRead, chunkSize)
                                    bytesRead += chunkSize
                                End While
                            Case Else
                                w.WriteValue(nodeValue)
                        End Select
                        w.WriteEndElement()
                    End If
                Next
                w.WriteEndElement()
            Next
            ' Closing the writer also closes the still-open Records element and flushes the
            ' output.
            w.Close()
        Catch ex As Exception
            SSError.Description = "The following error has occurred attempting to write the XML Table"
            SSError.HasErrors = True
            SSError.Message = ex.Message
            Return
        End Try
        SSError.Description = String.Empty
        SSError.HasErrors = False
        SSError.Message = String.Empty
    End Sub
#End Region
#Region "Write Table to XML Stream"
    ''' <summary>
    ''' Starts a streamed export: call this first, then WriteNext once per page, then
    ''' EndWriteTableToXML. The record element name is stored in FetchLimit.SourceTable, the same
    ''' field a paged GetData uses as its source table name.
    ''' </summary>
    Public Sub BeginWriteTableToXML(ByVal Destination As String, Optional ByVal Table As String = "")
        Try
            SSResultLimits.SourceTable = Table
            SSXMLDestination = Destination
            SSWriteSettings.Indent = True
            SSXMLWriter = XmlWriter.Create(SSXMLDestination, SSWriteSettings)
            SSXMLWriter.WriteStartDocument()
            SSXMLWriter.WriteStartElement("Records")
        Catch ex As Exception
            SSError.Description = "The following error has occured attempting to begin the Write to XML Operation"
            SSError.HasErrors = True
            SSError.Message = ex.Message
            Return
        End Try
        SSError.Description = String.Empty
        SSError.HasErrors = False
        SSError.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Must follow the last WriteNext. Until it runs, the file lacks its closing Records tag and
    ''' may hold unflushed output.
    ''' </summary>
    Public Sub EndWriteTableToXML()
        Try
            SSXMLWriter.WriteEndElement()
            SSXMLWriter.Close()
        Catch ex As Exception
            SSError.Description = "The following error has occured attempting to end the Write to XML Operation"
            SSError.HasErrors = True
            SSError.Message = ex.Message
            Return
        End Try
        SSError.Description = String.Empty
        SSError.HasErrors = False
        SSError.Message = String.Empty
    End Sub
#End Region
    Private SSXMLDestination As String
    Private SSWriteSettings As New XmlWriterSettings
    Private SSXMLWriter As XmlWriter
    Private SourceTable As String
    ''' <summary>
    ''' Appends one record element per row to the open writer, using the same column layout and
    ''' base64 chunking as WriteTableToXMLFile. The element name is whatever FetchLimit.SourceTable
    ''' holds when it is called. It fits a loop that writes each page from GetData or FetchNext
    ''' until EOF.
    ''' </summary>
    Public Sub WriteNext(ByVal SourceTable As DataTable)
        Dim sTable As String = SSResultLimits.SourceTable
        Try
            Dim nodeName As String = String.Empty
            Dim nodeValue As String = String.Empty
            For Each row As DataRow In SourceTable.Rows
                SSXMLWriter.WriteStartElement(sTable)
                For Each dc As DataColumn In row.Table.Columns
                    nodeName = dc.ColumnName
                    nodeValue = row.Item(dc.Caption).ToString

                    If nodeValue <> String.Empty Then
                        SSXMLWriter.WriteStartElement("ELEMENT" & nodeName)
                        Select Case dc.DataType.Name
                            Case Is = "Byte[]"
                                Dim chunkSize As Integer = 500, bytesRead As Integer = 0
                                Dim bArr As Byte() = row.Item(dc.Caption)
                                While bytesRead < bArr.Length
                                    If chunkSize > bArr.Length - bytesRead Then chunkSize = bArr.Length - bytesRead
                                    SSXMLWriter.WriteBase64(bArr, bytesRead, chunkSize)
                                    bytesRead += chunkSize
                                End While
                            Case Else
                                SSXMLWriter.WriteValue(nodeValue)
                        End Select
                        SSXMLWriter.WriteEndElement()
                    End If
                Next
                SSXMLWriter.WriteEndElement()
            Next
        Catch ex As Exception
            SSError.Description = "The following error has occurred attempting to write the XML Table"
            SSError.HasErrors = True
            SSError.Message = ex.Message
            Return
        End Try
        SSError.Description = String.Empty
        SSError.HasErrors = False
        SSError.Message = String.Empty
    End Sub
#Region "Encryption Support"
    ''' <summary>
    ''' Deletes any existing output, then streams the input through an RC2 encryptor with the
    ''' caller's key and IV and PKCS7 padding, in reads of up to 1,000,000 bytes. Key and IV sizes
    ''' must be valid for RC2.
    ''' </summary>
    Public Sub EncryptFile(ByVal InputFile As String, ByVal OutputFile As String, ByVal IV As Byte(), ByVal Key As Byte())
        Dim tmp_in As String = InputFile
        Dim tmp_out As String = OutputFile
        Try
            If My.Computer.FileSystem.FileExists(tmp_out) Then My.Computer.FileSystem.DeleteFile(tmp_out)
        Catch
        End Try
        'Begin encrypting.
        Try
            Dim fin As New FileStream(tmp_in, FileMode.Open, FileAccess.Read)
            Dim fout As New FileStream(tmp_out, FileMode.OpenOrCreate, FileAccess.Write)
            Dim cipher As SymmetricAlgorithm = New RC2CryptoServiceProvider
            Try
                cipher.Key = Key
                cipher.IV = IV
                cipher.Padding = PaddingMode.PKCS7
                Dim bin(999999) As Byte
                Dim rdlen As Long = 0
                Dim readCount As Integer = 0
                Dim len As Integer = 1000000
                Dim encryptor As ICryptoTransform = cipher.CreateEncryptor()
                Dim CryptStream As New CryptoStream(
                    fout, encryptor, CryptoStreamMode.Write)
                ' The counter grows by the full buffer size on every pass. A 2,500,000-byte file
                ' reads 1,000,000, 1,000,000 and 500,000 bytes, the counter reaches 3,000,000, and
                ' the loop stops.
                While rdlen < fin.Length
                    readCount = fin.Read(bin, 0, len)
                    If readCount <> len Then len = readCount
                    CryptStream.Write(bin, 0, len)
                    rdlen = rdlen + bin.Length
                    ' Keeps the UI responsive between buffers on large files.
                    Application.DoEvents()
                End While
                ' Closing the crypto stream writes the final padded block and also closes the
                ' output stream beneath it.
                CryptStream.Close()
                fin.Close()
                fout.Close()
                OutputFile = tmp_out
                IV = cipher.IV
                fin.Dispose()
                fout.Dispose()
            Catch ex As Exception
                fin.Close()
                fout.Close()
            End Try
            SSError.HasErrors = False
            SSError.Message = String.Empty
            SSError.Description = String.Empty
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Message = ex.Message
            SSError.Description = "The following error has occurred attempting to encrypt the file."
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors EncryptFile with a decryptor, but takes the key before the output path. It records
    ''' nothing in Errors: exceptions reach the caller after the Finally closes both files.
    ''' </summary>
    Public Sub DecryptFile(ByVal InputFile As String, ByVal Key As Byte(), ByVal OutputFile As String, ByVal IV As Byte())
        Dim tmp_in As String = InputFile
        Dim tmp_out As String = OutputFile
        Dim r As Integer
        Dim rdlen As Long
        If My.Computer.FileSystem.FileExists(tmp_out) Then My.Computer.FileSystem.DeleteFile(tmp_out)
        'Begin decrypting.
        Dim fin As New FileStream(tmp_in, FileMode.Open, FileAccess.Read)
        Dim fout As New FileStream(tmp_out, FileMode.OpenOrCreate, FileAccess.Write)
        Try
            Dim cipher As SymmetricAlgorithm = New RC2CryptoServiceProvider
            cipher.Key = Key
            cipher.IV = IV
            cipher.Padding = PaddingMode.PKCS7
            Dim bin(999999) As Byte
            rdlen = 0
            Dim readCount As Integer = 0
            r = 1000000
            Dim decryptor As ICryptoTransform = cipher.CreateDecryptor()
            Dim CryptStream As New CryptoStream(fout, decryptor, CryptoStreamMode.Write)
            While (rdlen < fin.Length)
                readCount = fin.Read(bin, 0, r)
                If readCount <> r Then r = readCount
                CryptStream.Write(bin, 0, r)
                ' Here the counter grows by the bytes actually read.
                rdlen = rdlen + r
                Application.DoEvents()
            End While
            ' Closing flushes the last block and removes the PKCS7 padding. A key or IV that does
            ' not match the encryption commonly fails here with a padding error.
            CryptStream.Close()
        Finally
            fin.Close()
            fout.Close()
        End Try
        Return
    End Sub
    ''' <summary>
    ''' The single-file form returns its own SSErrors and leaves the shared Errors object untouched.
    ''' The file is read whole into the named column of one row.
    ''' </summary>
    Public Function SaveBLOB(ByRef DestinationRow As DataRow, ByVal DestinationColumnName As String, ByVal SourceLocation As String) As SSErrors
        Dim BlobErrors As New SSErrors
        Dim loc As String = String.Empty
        Try
            loc = SourceLocation
            Dim fs As FileStream = New FileStream(loc, FileMode.Open, FileAccess.Read)
            Dim array(-1) As Byte
            Dim r As BinaryReader = New BinaryReader(fs)
            array = r.ReadBytes(FileLen(loc))
            DestinationRow(DestinationColumnName) = array
            fs.Dispose()
            r.Close()
        Catch ex As Exception
            BlobErrors.HasErrors = True
            BlobErrors.Description = "The following error has occurred attempting to save the BLOB."
            BlobErrors.Message = ex.Message
            Return BlobErrors
        End Try
        Application.DoEvents()
        BlobErrors.HasErrors = False
        BlobErrors.Description = String.Empty
        BlobErrors.Message = String.Empty
        Return BlobErrors
    End Function
    ''' <summary>
    ''' Writes the column's bytes to the stream at its current position, with no length prefix. The
    ''' writer is not disposed, so the stream stays open for the caller, who must rewind it before
    ''' reading. A DBNull value fails the cast and is recorded as an error.
    ''' </summary>
    Public Sub ReadBLOB(ByVal SourceRow As DataRow, ByVal SourceColumnName As String, ByRef DestinationStream As Stream)
        Dim BlobErrors As New SSErrors
        Dim buff() As Byte
        Try
            With SourceRow
                buff = .Item(SourceColumnName)
            End With
            Dim bw As New BinaryWriter(DestinationStream)
            bw.Write(buff)
        Catch ex As Exception
            BlobErrors.HasErrors = True
            BlobErrors.Description = "The following error has occurred attempting to read the BLOB."
            BlobErrors.Message = ex.Message
            Me.SSError = BlobErrors
            Return
        End Try
        Application.DoEvents()
        BlobErrors.HasErrors = False
        BlobErrors.Description = String.Empty
        BlobErrors.Message = String.Empty
        Me.SSError = BlobErrors
    End Sub
#End Region
#Region "BeforeUpdate Support"
    Event BeforeUpdate(ByVal sender As Object, e As SqlCeRowUpdatingEventArgs)
    ''' <summary>
    ''' Forwards the adapter's event before each row is written. A handler can inspect e.Row or
    ''' change e.Status to skip the row.
    ''' </summary>
    Private Sub SSAdapt_RowUpdating(sender As Object, e As SqlCeRowUpdatingEventArgs) Handles SSAdapt.RowUpdating
        RaiseEvent BeforeUpdate(sender, e)
    End Sub

#End Region
#Region "AfterUpdate Support"
    Event AfterUpdate(ByVal sender As Object, e As SqlCeRowUpdatedEventArgs)
    ''' <summary>
    ''' Forwards the adapter's event after each row is written, with the outcome in e.
    ''' </summary>
    Private Sub SSAdapt_RowUpdated(sender As Object, e As SqlCeRowUpdatedEventArgs) Handles SSAdapt.RowUpdated
        RaiseEvent AfterUpdate(sender, e)
    End Sub

#End Region
#Region "Find"
    ''' <summary>
    ''' Builds a DataTable.Select filter of the form column='value', doubling single quotes so the
    ''' value stays literal; for example, O'Brien becomes Name='O''Brien'. The column name is
    ''' inserted as given. A match returns the first row's index and its ReturnColumn as text. No
    ''' match returns an object with RowNumbers and ReturnValue set to Nothing. An error returns
    ''' Nothing.
    ''' </summary>
    Public Function FindSingle(ByVal SSTable As DataTable, ByVal SearchColumn As String, ByVal ReturnColumn As String, ByVal SearchValue As String) As SSFind
        Dim tmpFind As New SSFind
        With tmpFind
            .RowNumbers = New List(Of Integer)
            .Rows = New List(Of DataRow)
        End With
        Dim tmp As String = String.Empty
        tmp = SearchColumn & "='" & Replace(SearchValue, "'", "''") & "'"
        Dim aRows() As DataRow
        Try
            aRows = SSTable.Select(tmp)
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Find the given value"
            SSError.Message = ex.Message
            Return Nothing
        End Try
        Try
            ' A nonzero Length converts to True, so this branch runs when at least one row
            ' matched.
            If aRows.Length() Then
                tmpFind.RowNumbers.Add(SSTable.Rows.IndexOf(aRows(0)))
                tmpFind.ReturnValue = aRows(0).Item(ReturnColumn).ToString()
                tmpFind.Rows = Nothing
                Return tmpFind
            Else
                tmpFind.RowNumbers = Nothing
                tmpFind.ReturnValue = Nothing
                tmpFind.Rows = Nothing
                Return tmpFind
            End If
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Find the given value"
            SSError.Message = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Collects every match, in the order Select returns them, with its index in the table. When
    ''' nothing matches, both lists are empty rather than Nothing, unlike FindSingle.
    ''' </summary>
    Public Function FindMultiple(ByVal SSTable As DataTable, ByVal SearchColumn As String, ByVal SearchValue As String) As SSFind
        Dim tmpFind As New SSFind
        With tmpFind
            .RowNumbers = New List(Of Integer)
            .Rows = New List(Of DataRow)
        End With
        Dim tmp As String = String.Empty
        tmp = SearchColumn & "='" & Replace(SearchValue, "'", "''") & "'"
        Dim aRows() As DataRow
        Try
            aRows = SSTable.Select(tmp)
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Find the given value"
            SSError.Message = ex.Message
            Return Nothing
        End Try
        Try
            Dim row As DataRow
            For Each row In aRows
                tmpFind.RowNumbers.Add(SSTable.Rows.IndexOf(row))
                tmpFind.Rows.Add(row)
            Next
            Return tmpFind
        Catch ex As Exception
            SSError.HasErrors = True
            SSError.Description = "The following error has occurred attempting to Find the given value"
            SSError.Message = ex.Message
            Return Nothing
        End Try
    End Function

#End Region
    ''' <summary>
    ''' A standalone command whose parameter collection serves as a holding area. GetData moves the
    ''' queued parameters onto the real select command and empties this collection.
    ''' </summary>
    Private SSParameterCommand As New SqlCeCommand
    Private SSParameters As SqlCeParameterCollection = SSParameterCommand.Parameters
    Public Property Parameters() As SqlCeParameterCollection
        Get
            Return Me.SSParameters
        End Get
        Set(ByVal value As SqlCeParameterCollection)
            SSParameters = value
        End Set
    End Property

End Class
