Option Explicit On
Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography


Public Class SSData

    Private strConnectionString As String
    Private intPreviousRecordReturnedCount As Integer
    Private bolAsync As Boolean = False
    Private strSelectCommand As String
    Private intRecordsReturned As Integer
    Private SSErrors As SSErrors
    Private SqlTransaction As SqlTransaction
    Private bolExternalTransaction As Boolean
    Private SqlConnection As New SqlConnection
    Private WithEvents SSAdapt As New SqlDataAdapter
    Private FetchLimitValues As SSResultLimitValues
    Private lngCount As Long
    Private bolEOF As Boolean
    Private SSXMLSettings As New XmlWriterSettings
    Private SSXMLWriter As XmlWriter
    Private strFileName As String
    Private strTableNameForWriteXML As String
    Public Event BeforeUpdate(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs)
    Public Event AfterUpdate(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs)

    ''' <summary>
    ''' Initializes the object. Connection, Command, Table and Select command are unset.
    ''' </summary>
    Public Sub New()
        Me.SSParameters = Me.SSCommand.Parameters
    End Sub

    ''' <summary>
    ''' Initializes the object using a connection string. The Select command and the table need to be specified by calling GetData.
    ''' </summary>
    ''' <remarks>For example, Set SSCommon.Location = "DSN=AdvWorks" </remarks>
    Public Sub New(ByVal Location As String)
        Me.SSParameters = Me.SSCommand.Parameters
        strConnectionString = "Data Source=" & Location
        SqlConnection.ConnectionString = strConnectionString
    End Sub

    ''' <summary>
    ''' Initializes the object using a connection string and the async setting. The Select command and the table need to be specified by calling GetData.
    ''' </summary>
    ''' <param name="ASync">Use this with caution. There is no guaranty that the updates are done before other processing is done.</param>
    ''' <remarks>For example, Set SSCommon.Location = "DSN=AdvWorks" </remarks>
    Public Sub New(ByVal Location As String, ByVal ASync As Boolean)
        Me.SSParameters = Me.SSCommand.Parameters
        strConnectionString = "Data Source=" & Location
        SqlConnection.ConnectionString = strConnectionString
    End Sub

    ''' <summary>
    ''' Gets or sets the connection string of the SqlConnection object.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return strConnectionString
        End Get
        Set(ByVal Value As String)
            strConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the number of records returned from the previous GetData.
    ''' </summary>
    Public ReadOnly Property PreviousRecordReturnedCount()
        Get
            Return intPreviousRecordReturnedCount
        End Get
    End Property

    ''' <summary>
    ''' Set or reset the async functionality.
    ''' </summary>
    ''' <remarks>There is no guaranty that updates are done before other processing.</remarks>
    Public Property Async() As Boolean
        Get
            Return bolAsync
        End Get
        Set(ByVal Value As Boolean)
            bolAsync = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the Select command.
    ''' </summary>
    ''' <remarks>The Select command can be reset between GetData in order to retrieve different sets of data using a variety of Select commands.</remarks>
    Public Property SelectCommand() As String
        Get
            Return strSelectCommand
        End Get
        Set(ByVal Value As String)
            strSelectCommand = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the number of records returned from the latest call to FetchNext.
    ''' </summary>
    ''' <remarks>Use this property when creating a loop to read and process all records in the source table by using FetchNext.</remarks>
    Public ReadOnly Property RecordsReturned() As Integer
        Get
            Return intRecordsReturned
        End Get
    End Property

    ''' <summary>
    ''' Fetches a (new) block of records from the source table defined by the FetchLimit parameters.
    ''' </summary>
    ''' <param name="SSTable">It must be the DataTable object used to fetch the initial block of records. Therefore, GetData must be executed prior to using FetchNext. GetData sets up the returned DataTable.</param>
    Public Sub FetchNext(ByRef SSTable As DataTable)
        Dim SSDataSet As New DataSet
        Try
            Me.SSAdapt.Fill(SSDataSet, Me.RecordsReturned, Me.FetchLimitValues.RecordSize, Me.FetchLimitValues.SourceTable)
            Me.intRecordsReturned += SSTable.Rows.Count
            SSTable = SSDataSet.Tables(0)
            Me.intPreviousRecordReturnedCount = SSTable.Rows.Count
            If Me.intPreviousRecordReturnedCount <> Me.FetchLimitValues.RecordSize Then
                Me.bolEOF = True
            Else
                Me.bolEOF = False
            End If
            Me.FetchLimitValues.StartRow = Me.FetchLimitValues.StartRow + SSTable.Rows.Count
            If Me.FetchLimitValues.StartRow > Me.Count Then
                'There are records that have been deleted
                Me.FetchLimitValues.StartRow = Me.Count
            End If
            Me.SSErrors.HasErrors = False
            Me.SSErrors.Description = String.Empty
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Fetch requested record set has failed."
            Me.SSErrors.Message = ex.Message
            SSTable = Nothing
            Me.intPreviousRecordReturnedCount = 0
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SSErrors structure.
    ''' </summary>
    ''' <returns>The SSErrors structure. See General.</returns>
    Public ReadOnly Property Errors() As SSErrors
        Get
            Return SSErrors
        End Get
    End Property

    ''' <summary>
    ''' Requery the database during record by record processing.
    ''' </summary>
    ''' <param name="SSTable">It is the table that was used to process records.</param>
    ''' <returns>The DataTable object used to retrieve records.</returns>
    ''' <remarks>If the base table is transactive, it is guaranteed that the next record is returned.</remarks>
    Public Function Requery(ByVal SSTable As DataTable) As DataTable
        Try
            Me.FetchLimitValues.StartRow = Me.FetchLimitValues.StartRow - Me.PreviousRecordReturnedCount
            If Me.FetchLimitValues.StartRow < 0 Then Me.FetchLimitValues.StartRow = 0
            SSTable = Me.GetData(SSTable, True)
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Fetch next requested record set has failed."
            Me.SSErrors.Message = ex.Message
            Return New DataTable
        End Try
        If Me.SSErrors.HasErrors = False Then
            Return SSTable
        Else
            Me.SSErrors.Description = "Fetch next requested record set has failed."
            Return New DataTable
        End If

    End Function

    ''' <summary>
    ''' Marks the beginning of a transaction.
    ''' </summary>
    ''' <remarks>This method must be called before calling any commands against the database that can fail and cause a subsequent roll back of data base changes.</remarks>
    Public Sub BeginTransaction()
        Dim ssCommandBuilder As SqlCommandBuilder
        Try
            Try
                Me.SSAdapt.SelectCommand.CommandText = Me.SelectCommand
            Catch
                Me.SqlConnection.ConnectionString = Me.strConnectionString
                Me.SSAdapt.SelectCommand = New SqlCommand
                Me.SSAdapt.SelectCommand.CommandText = Me.strSelectCommand
                Me.SSAdapt.SelectCommand.Connection = Me.SqlConnection
            End Try
            ssCommandBuilder = New SqlCommandBuilder(Me.SSAdapt)
            With Me.SSAdapt
                .UpdateCommand = ssCommandBuilder.GetUpdateCommand
                .InsertCommand = ssCommandBuilder.GetInsertCommand
                .DeleteCommand = ssCommandBuilder.GetDeleteCommand
                Me.SqlConnection.Open()
                Me.SqlTransaction = Me.SqlConnection.BeginTransaction()
                .UpdateCommand.Transaction = Me.SqlTransaction
                .DeleteCommand.Transaction = Me.SqlTransaction
                .InsertCommand.Transaction = Me.SqlTransaction
                .SelectCommand.Transaction = Me.SqlTransaction
            End With
            Me.bolExternalTransaction = True
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Begin Transaction has failed."
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.Message = String.Empty
    End Sub

    Public Sub EndTransaction(Optional ByVal Commit As Boolean = True)
        Try
            Select Case Commit
                Case True
                    Me.SqlTransaction.Commit()
                Case False
                    Me.SqlTransaction.Rollback()
            End Select
            Me.SqlConnection.Close()
            Me.bolExternalTransaction = False
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Commit Transaction has failed."
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.Message = String.Empty
    End Sub

    ''' <summary>
    ''' Writes the changed rows of a table read through GetData back to the source table, raising BeforeUpdate and AfterUpdate for each row.
    ''' </summary>
    ''' <param name="SSTable">The DataTable returned by GetData or FetchNext.</param>
    ''' <remarks>BeginTransaction or SetTransaction builds the Update, Insert and Delete commands and must be called first.</remarks>
    Public Sub Update(ByVal SSTable As DataTable)
        Try
            Me.SSAdapt.Update(SSTable)
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Update has failed."
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.Message = String.Empty
    End Sub

    Public ReadOnly Property Connection()
        Get
            Return Me.SqlConnection
        End Get
    End Property

    Public Property Transaction() As Object
        Get
            Return Me.SqlTransaction
        End Get
        Set(ByVal Value As Object)
            Me.SqlTransaction = CType(Value, SqlTransaction)
        End Set
    End Property


    Public Sub ReleaseTransaction()

        Try
            Me.bolExternalTransaction = False
            Me.SqlTransaction = Nothing
            With Me.SSAdapt
                .UpdateCommand.Transaction = Nothing
                .DeleteCommand.Transaction = Nothing
                .InsertCommand.Transaction = Nothing
                .SelectCommand.Transaction = Nothing
            End With
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Release External Transaction has failed."
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.Message = String.Empty
    End Sub

    Public Sub SetTransaction(ByVal Connection As SqlConnection)
        Dim ssCommandBuilder As SqlCommandBuilder
        Try
            Try
                Me.SqlConnection = Connection
                Me.SSAdapt.SelectCommand.CommandText = Me.SelectCommand
                Me.SSAdapt.SelectCommand.Connection = Me.SqlConnection
            Catch
                Me.SqlConnection = Connection
                Me.SSAdapt.SelectCommand = New SqlCommand
                Me.SSAdapt.SelectCommand.CommandText = Me.SelectCommand
                Me.SSAdapt.SelectCommand.Connection = Me.SqlConnection
            End Try
            Me.SSAdapt.SelectCommand.Transaction = Me.SqlTransaction
            ssCommandBuilder = New SqlCommandBuilder(Me.SSAdapt)
            With Me.SSAdapt
                .UpdateCommand = ssCommandBuilder.GetUpdateCommand
                .InsertCommand = ssCommandBuilder.GetInsertCommand
                .DeleteCommand = ssCommandBuilder.GetDeleteCommand
                .UpdateCommand.Transaction = Me.SqlTransaction
                .DeleteCommand.Transaction = Me.SqlTransaction
                .InsertCommand.Transaction = Me.SqlTransaction
                .SelectCommand.Transaction = Me.SqlTransaction
            End With
            Me.bolExternalTransaction = True
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Set External Transaction has failed."
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.Message = String.Empty
    End Sub

    Public Property FetchLimit() As SSResultLimitValues
        Get
            Return FetchLimitValues
        End Get
        Set(ByVal Value As SSResultLimitValues)
            FetchLimitValues = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets the number of records resulting from the Select Command.
    ''' </summary>
    ''' <remarks>Use this property in a loop to determine the number of FetchNext to read and process sequentially all the records that have resulted from the Select command.</remarks>
    Public ReadOnly Property Count() As Long
        Get
            Return lngCount
        End Get
    End Property
    
    ''' <summary>
    ''' GetData returns a DataTable containing records read from the source table.
    ''' </summary>
    ''' <param name="SSTable">a DataTable which is populated by the command. See General for more info.</param>
    ''' <param name="LimitRecords">a boolean value for using FetchLimit.</param>
    ''' <returns>The DataTable containing the records resulting from the Select command.</returns>
    ''' <remarks>SelectCommand, ConnectionString and Async must be set before running GetData.
    ''' FetchLimit is used to read all records resulting from the Select command sequentially as requested by the LimitRecords parameter.</remarks>
    Public Function GetData(ByVal SSTable As DataTable, Optional ByVal LimitRecords As Boolean = False) As DataTable
        Dim SSCommand As SqlCommand
        Dim SSParameters As SqlParameter()
        Dim SSReader As SqlDataReader
        If Me.SelectCommand = String.Empty Then
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "GetData called but no SqlCommand has been specified."
            Me.SSErrors.Message = String.Empty
            Return New DataTable
        End If
        If LimitRecords = True Then
            If Me.FetchLimitValues.SourceTable = String.Empty Or Me.FetchLimitValues.RecordSize = 0 Then
                Me.SSErrors.HasErrors = True
                Me.SSErrors.Description = "GetData called with LimitRecords but FetchLimit has not been set."
                Me.SSErrors.Message = String.Empty
                Return New DataTable
            End If
        End If
        Try
            Me.SqlConnection.ConnectionString = Me.strConnectionString
        Catch
        End Try
        If Me.bolExternalTransaction = False Then
            Me.SSAdapt.SelectCommand = New SqlCommand
            Me.SSAdapt.SelectCommand.CommandText = Me.strSelectCommand
            Me.SSAdapt.SelectCommand.Connection = Me.SqlConnection
        End If
        SSTable.Rows.Clear()
        Try
            ReDim SSParameters(Me.SSParameters.Count - 1)
            Me.SSParameters.CopyTo(SSParameters, 0)
            Me.SSParameters.Clear()
            Me.SSAdapt.SelectCommand.Parameters.AddRange(SSParameters)
        Catch
        End Try
        Try
            Me.lngCount = 0
            SSCommand = Me.SSAdapt.SelectCommand
            Try
                If Me.bolExternalTransaction = False Then Me.SqlConnection.Open()
                SSReader = SSCommand.ExecuteReader
                Do While SSReader.Read
                    Me.lngCount += 1
                Loop
                If Me.bolExternalTransaction = False Then Me.SqlConnection.Close()
                SSReader.Close()
                SSReader = Nothing

            Catch
                Me.SqlConnection.Close()
            End Try
        Catch ex As Exception
            'Return error.
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Fetch requested record set has failed."
            Me.SSErrors.Message = ex.Message
            Me.intPreviousRecordReturnedCount = 0
            Return New DataTable
        End Try
        ' The records are fetched next.
        Me.intRecordsReturned = 0
        Try
            If LimitRecords = True Then
                Dim SSDataSet As New DataSet
                SSAdapt.Fill(SSDataSet, Me.FetchLimitValues.StartRow, Me.FetchLimitValues.RecordSize, Me.FetchLimitValues.SourceTable)
                SSTable = SSDataSet.Tables(0)
                Me.SSErrors.HasErrors = False
                Me.SSErrors.Description = String.Empty
                Me.SSErrors.Message = String.Empty
                Me.intRecordsReturned += Me.FetchLimitValues.StartRow + SSTable.Rows.Count
                Me.intPreviousRecordReturnedCount = SSTable.Rows.Count
                Me.FetchLimitValues.StartRow = Me.FetchLimitValues.StartRow + SSTable.Rows.Count
                If Me.FetchLimitValues.StartRow > Me.Count Then
                    'There are records that have been deleted
                    Me.FetchLimitValues.StartRow = Me.Count
                End If
                If Me.intPreviousRecordReturnedCount <> Me.FetchLimitValues.RecordSize Then
                    Me.bolEOF = True
                Else
                    Me.bolEOF = False
                End If
                Return SSTable
            Else
                Try
                    If Me.bolExternalTransaction = False Then Me.SSAdapt.SelectCommand.Transaction = Me.SqlTransaction
                Catch
                End Try
                Me.SSAdapt.Fill(SSTable)
                Me.SSErrors.HasErrors = False
                Me.SSErrors.Description = String.Empty
                Me.SSErrors.Message = String.Empty
                Me.intPreviousRecordReturnedCount = SSTable.Rows.Count
                If Me.intPreviousRecordReturnedCount <> Me.FetchLimitValues.RecordSize Then
                    Me.bolEOF = True
                Else
                    Me.bolEOF = False
                End If
                Return SSTable
            End If
        Catch ex As Exception
            'Return error.
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Fetch requested record set has failed."
            Me.SSErrors.Message = ex.Message
            Me.intPreviousRecordReturnedCount = 0
            Return New DataTable
        End Try

    End Function

    ''' <summary>
    ''' Save one BLOB in the database from a file.
    ''' </summary>
    ''' <param name="DestinationRows">Array of DataRow where BLOBS are to be saved.</param>
    ''' <param name="DestinationColumnName">Name of Destination column.</param>
    ''' <param name="SourceLocations">List of strings giving the locations of the file to be read.</param>
    Public Sub SaveBLOB(ByRef DestinationRows As List(Of DataRow), ByVal DestinationColumnName As String, ByVal SourceLocations As List(Of String))
        Dim SSErrors As New SSErrors
        Dim strFilePath As String = String.Empty
        Dim intIndex As Integer = 0
        SSErrors.HasErrors = False
        SSErrors.Description = String.Empty
        SSErrors.Message = String.Empty
        For Each strFilePath In SourceLocations
            Try
                Dim SSTextFile As String = strFilePath
                Dim SSReader As New FileStream(SSTextFile, FileMode.Open, FileAccess.Read)
                Dim SSBuffer() As Byte = New Byte() {}
                Dim SSBinaryReader As New BinaryReader(SSReader)
                SSBuffer = SSBinaryReader.ReadBytes(CType(FileLen(strFilePath), Integer))
                DestinationRows(intIndex).Item(DestinationColumnName) = SSBuffer
                SSReader.Dispose()
                SSBinaryReader.Close()
            Catch ex As Exception
                SSErrors.HasErrors = True
                SSErrors.Description = "Read File and Save has failed."
                SSErrors.Message = ex.Message
                Me.SSErrors = SSErrors
            End Try
            System.Windows.Forms.Application.DoEvents()
            intIndex += 1
        Next
        Me.SSErrors = SSErrors
    End Sub

    ''' <summary>
    ''' Reads an XML file and saves records in the designated DataTable.
    ''' </summary>
    ''' <param name="OutputTable">DataTable where records in XML file will be saved.</param>
    ''' <param name="SourceFile">Location of the XML file to read.</param>
    ''' <param name="TableName">Tag of the record in XML file.</param>
    ''' <returns>DataTable where Records are saved.</returns>
    Public Function ReadTableFromXMLFile(ByVal OutputTable As DataTable, ByVal SourceFile As String, ByVal TableName As String) As DataTable

        OutputTable.Rows.Clear()
        Dim SSXMLReader As XmlReader
        Try
            Dim SSXMLReaderSettings As New XmlReaderSettings
            Dim strElementBuffer, strFieldBuffer As String
            Dim bolFirstRow, bolHasFound, bolTableHasBeenFound As Boolean
            bolFirstRow = True
            With SSXMLReaderSettings
                .IgnoreWhitespace = True
                .IgnoreProcessingInstructions = True
                .IgnoreComments = True
            End With
            bolTableHasBeenFound = False
            SSXMLReader = XmlReader.Create(SourceFile, SSXMLReaderSettings)
            strElementBuffer = String.Empty
            strFieldBuffer = String.Empty
            bolHasFound = False
            Dim intIndex As String = 0
            Dim SSRow As DataRow = Nothing
            Dim bolUseReader As Boolean = False
            Do While SSXMLReader.Read
                bolFirstRow = True
                If bolUseReader = False Then
                    Try
                        Dim strBuffer As String = TableName
                        bolHasFound = SSXMLReader.ReadToFollowing(strBuffer)
                    Catch ex As Exception
                        Me.bolEOF = True
                        Me.FetchLimitValues.StartRow = 0
                        Me.intRecordsReturned = 0
                        Me.SSErrors.Description = String.Empty
                        Me.SSErrors.HasErrors = False
                        Me.SSErrors.Message = String.Empty
                        Return OutputTable
                    End Try
                    bolUseReader = True
                End If
                If bolHasFound = True Then
                    bolTableHasBeenFound = False
                    Dim SSSubTreeReader As XmlReader
                    Try
                        ' SSSubtreeReader moves the next reader to the end of the TagName.
                        SSSubTreeReader = SSXMLReader.ReadSubtree
                        SSRow = OutputTable.NewRow
                        While SSSubTreeReader.Read = True
                            If bolFirstRow = True Then
                                If SSSubTreeReader.Name <> TableName Then
                                    Me.intRecordsReturned = OutputTable.Rows.Count
                                    Me.SSErrors.Description = String.Empty
                                    Me.SSErrors.HasErrors = False
                                    Me.SSErrors.Message = String.Empty
                                    Me.bolEOF = True
                                    Return OutputTable
                                End If
                                bolFirstRow = False
                            End If
                            If Me.FetchLimitValues.StartRow <> 0 And Me.FetchLimitValues.StartRow > intIndex Then
                                ' Start Row has not yet been reached.
                                SSSubTreeReader.Skip()
                                Exit Try
                            End If
                            Select Case bolTableHasBeenFound
                                Case False
                                    SSSubTreeReader.ReadStartElement()
                                    bolTableHasBeenFound = True
                            End Select
                            Select Case SSSubTreeReader.NodeType
                                Case XmlNodeType.Element
                                    strElementBuffer = Right(SSSubTreeReader.Name, Len(SSSubTreeReader.Name) - Len("Column_"))
                                Case XmlNodeType.Text
                                    strFieldBuffer = SSSubTreeReader.Value
                                Case Else
                                    strElementBuffer = String.Empty
                                    strFieldBuffer = String.Empty
                            End Select
                            If strElementBuffer <> String.Empty And strFieldBuffer <> String.Empty Then
                                Try
                                    If SSRow.Table.Columns.Item(strElementBuffer).DataType.Name = "Byte[]" Then
                                        Dim lngStartIndex As Integer = 0
                                        Dim lngTotalCount As Integer = SSSubTreeReader.Value.Length
                                        Dim lngByteStream() As Byte, lngReadCount, lngIncrement As Integer
                                        lngIncrement = 0
                                        ReDim Preserve lngByteStream(lngIncrement + lngTotalCount)
                                        lngReadCount = SSSubTreeReader.ReadContentAsBase64(lngByteStream, lngStartIndex, lngTotalCount)
                                        ReDim Preserve lngByteStream(lngReadCount - 1)
                                        SSRow.Item(strElementBuffer) = lngByteStream
                                    Else
                                        SSRow.Item(strElementBuffer) = strFieldBuffer
                                    End If
                                Catch ex As Exception
                                    Me.SSErrors.Description = "Invalid record encountered."
                                    Me.SSErrors.Message = ex.Message
                                    Me.SSErrors.HasErrors = True
                                    Me.intRecordsReturned = 0
                                    Return New DataTable
                                End Try
                                strElementBuffer = String.Empty
                                strFieldBuffer = String.Empty
                            End If
                        End While
                        OutputTable.Rows.Add(SSRow)
                        SSRow = Nothing
                    Catch ex As Exception
                        Me.SSErrors.Description = String.Empty
                        Me.SSErrors.HasErrors = False
                        Me.SSErrors.Message = String.Empty
                        Me.bolEOF = True
                        bolUseReader = False
                        Return OutputTable
                    End Try
                Else
                    Me.bolEOF = True
                    Me.FetchLimitValues.StartRow = 0
                    Me.intRecordsReturned = 0
                    Me.SSErrors.Description = String.Empty
                    Me.SSErrors.HasErrors = False
                    Me.SSErrors.Message = String.Empty
                    Return OutputTable
                End If
                intIndex += 1
                If Me.FetchLimitValues.RecordSize <> 0 And intIndex > Me.FetchLimitValues.StartRow Then
                    If intIndex - Me.FetchLimitValues.StartRow = Me.FetchLimitValues.RecordSize Then ' There are no more records to fetch - end of fetch
                        Me.FetchLimitValues.StartRow = intIndex
                        Me.intRecordsReturned = OutputTable.Rows.Count
                        Me.SSErrors.Description = String.Empty
                        Me.SSErrors.HasErrors = False
                        Me.SSErrors.Message = String.Empty
                        Me.bolEOF = False ' There might be more records to fetch.
                        Return OutputTable
                    End If
                End If
            Loop
        Catch ex As Exception
            Me.SSErrors.Description = "Invalid record encountered."
            Me.SSErrors.Message = ex.Message
            Me.SSErrors.HasErrors = True
            Return New DataTable
        Finally
            If SSXMLReader IsNot Nothing Then SSXMLReader.Close()
        End Try
        Me.intRecordsReturned = OutputTable.Rows.Count
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Message = String.Empty
        Me.bolEOF = True
        Return OutputTable
    End Function

    ''' <summary>
    ''' Returns the True when all records have been read. False otherwise.
    ''' </summary>
    ''' <returns>A boolean value.</returns>
    ''' <remarks>Use (not Me.EOF) to loop through FetchNext until the end of the select command.</remarks>
    Public ReadOnly Property EOF()
        Get
            Return bolEOF
        End Get
    End Property

    ''' <summary>
    ''' Creates XML file from a DataTable.
    ''' </summary>
    ''' <param name="DestinationFile">Name of the XML file.</param>
    ''' <param name="SourceTable">DataTable where the source records are.</param>
    ''' <param name="TableName">Name of the tag used in the XML file.</param>
    Public Sub WriteTableToXMLFile(ByVal DestinationFile As String, ByVal SourceTable As DataTable, ByVal TableName As String)
        Try
            Dim SSXMLWriterSettings As New XmlWriterSettings
            Dim SSXMLWriter As XmlWriter
            Dim strColumnName, strElementBuffer As String
            Dim bolFirstRow As Boolean
            strColumnName = String.Empty
            strElementBuffer = String.Empty
            bolFirstRow = False
            Dim intIndex = 0
            With SSXMLWriterSettings
                .Indent = True
            End With
            SSXMLWriter = XmlWriter.Create(DestinationFile, SSXMLWriterSettings)
            SSXMLWriter.WriteStartDocument()
            SSXMLWriter.WriteStartElement("SSCommon")
            For Each SSRow As DataRow In SourceTable.Rows
                SSXMLWriter.WriteStartElement(TableName)
                For Each SSColumn As DataColumn In SSRow.Table.Columns
                    strColumnName = SSColumn.ColumnName
                    strElementBuffer = SSRow(SSColumn.Caption).ToString
                    If strElementBuffer <> String.Empty Then
                        SSXMLWriter.WriteStartElement("Column_" & strColumnName)
                        ' Special treatment to Write a block of bytes.
                        If SSColumn.DataType.Name = "Byte[]" Then
                            Dim SSByte() As Byte
                            Dim bufferSize As Integer = 500
                            Dim index As Integer = 0
                            SSByte = SSRow(SSColumn.Caption)
                            While index < SSByte.Length
                                If bufferSize > SSByte.Length - index Then bufferSize = SSByte.Length - index
                                SSXMLWriter.WriteBase64(SSByte, index, bufferSize)
                                index += bufferSize
                            End While
                        Else
                            SSXMLWriter.WriteValue(strElementBuffer)
                        End If

                        SSXMLWriter.WriteEndElement()
                    End If
                Next
                SSXMLWriter.WriteEndElement()

            Next
            SSXMLWriter.Close()
        Catch ex As Exception
            Me.SSErrors.Description = "XML write operation has failed."
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Message = String.Empty
    End Sub
    ''' <summary>
    ''' Starts writing an XML file in writing mode.
    ''' </summary>
    ''' <param name="Destination">Name of the XML file.</param>
    ''' <param name="Table">Name of the tag used in the XML file.</param>
    Public Sub BeginWriteTableToXML(ByVal Destination As String, Optional ByVal Table As String = "")
        Try
            Me.FetchLimitValues.SourceTable = Table
            Me.strFileName = Destination
            With Me.SSXMLSettings
                .Indent = True
            End With
            Me.SSXMLWriter = XmlWriter.Create(Me.strFileName, Me.SSXMLSettings)
            SSXMLWriter.WriteStartDocument()
            SSXMLWriter.WriteStartElement("SSCommon")
        Catch ex As Exception
            Me.SSErrors.Description = "Begin Write Table has failed."
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Message = String.Empty
    End Sub

    ''' <summary>
    ''' Ends writing XML file.
    ''' </summary>
    Public Sub EndWriteTableToXML()
        Try
            Me.SSXMLWriter.WriteEndElement()
            Me.SSXMLWriter.Close()
        Catch ex As Exception
            Me.SSErrors.Description = "Write Table failed to close."
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Message = ex.Message
            Exit Sub
        End Try
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Message = String.Empty
    End Sub

    ''' <summary>
    ''' Writes next Datatable into the previously identified XML file.
    ''' </summary>
    ''' <param name="SourceTable">Table that will be written to the XML file. The file must have been created and initialized with BeginWriteTable.</param>
    Public Sub WriteNext(ByVal SourceTable As DataTable)
        With Me.FetchLimit
            Dim strTableName As String = .SourceTable
            Try
                Dim strColumnName, strElementBuffer As String
                Dim bolFirstRow As Boolean
                strColumnName = String.Empty
                strElementBuffer = String.Empty
                bolFirstRow = False
                Dim intIndex = 0
                For Each SSRow As DataRow In SourceTable.Rows
                    Me.SSXMLWriter.WriteStartElement(strTableName)
                    For Each SSColumn As DataColumn In SSRow.Table.Columns
                        strColumnName = SSColumn.ColumnName
                        strElementBuffer = SSRow(SSColumn.Caption).ToString
                        If strElementBuffer <> String.Empty Then
                            SSXMLWriter.WriteStartElement("Column_" & strColumnName)
                            ' Special treatment to Write a block of bytes.
                            If SSColumn.DataType.Name = "Byte[]" Then
                                Dim SSByte() As Byte
                                Dim bufferSize As Integer = 500
                                Dim index As Integer = 0
                                SSByte = SSRow(SSColumn.Caption)
                                While index < SSByte.Length
                                    If bufferSize > SSByte.Length - index Then bufferSize = SSByte.Length - index
                                    SSXMLWriter.WriteBase64(SSByte, index, bufferSize)
                                    index += bufferSize
                                End While
                            Else
                                SSXMLWriter.WriteValue(strElementBuffer)
                            End If

                            Me.SSXMLWriter.WriteEndElement()
                        End If
                    Next
                    Me.SSXMLWriter.WriteEndElement()
                Next
            Catch ex As Exception
                Me.SSErrors.Description = "XML write operation has failed."
                Me.SSErrors.HasErrors = True
                Me.SSErrors.Message = ex.Message
                Exit Sub
            End Try
        End With
        Me.SSErrors.Description = String.Empty
        Me.SSErrors.HasErrors = False
        Me.SSErrors.Message = String.Empty
    End Sub

    ''' <summary>
    ''' Encrypts a file and saves it in another file.
    ''' </summary>
    ''' <param name="InputFile">File to encrypt.</param>
    ''' <param name="OutputFile">Encrypted file.</param>
    ''' <param name="IV">Returns the Initialization Vector used to encrypt the file.</param>
    ''' <param name="Key">Key used to encrypt the file.</param>
    ''' <remarks>It the output file is existing, it is deleted with no warning before the file is created.</remarks>
    Public Sub EncryptFile(ByVal InputFile As String, ByVal OutputFile As String, ByVal IV() As Byte, ByVal Key() As Byte)
        Dim SSFileToEncrypt As String = InputFile
        Dim SSEncryptedFile As String = OutputFile
        Try
            If My.Computer.FileSystem.FileExists(SSEncryptedFile) Then
                My.Computer.FileSystem.DeleteFile(SSEncryptedFile)
            End If
        Catch
        End Try
        Try
            Dim SSFileRead As New FileStream(SSFileToEncrypt, FileMode.Open, FileAccess.Read)
            Dim SSFileWrite As New FileStream(SSEncryptedFile, FileMode.OpenOrCreate, FileAccess.Write)
            Dim SSEncryption As SymmetricAlgorithm = New RC2CryptoServiceProvider
            Try
                SSEncryption.Key = Key
                SSEncryption.IV = IV
                SSEncryption.Padding = PaddingMode.PKCS7
                Dim SSBuffer(999999) As Byte
                Dim intCount, intReadCount As Integer
                Dim intTotalCount As Long
                intTotalCount = 0
                intReadCount = 0
                intCount = 1000000
                Dim SSEncrypt As ICryptoTransform = SSEncryption.CreateEncryptor()
                Dim SSCryptoStream As New CryptoStream(SSFileWrite, SSEncrypt, CryptoStreamMode.Write)
                Do Until intTotalCount >= SSFileRead.Length
                    intReadCount = SSFileRead.Read(SSBuffer, 0, intCount)
                    If intReadCount <> intCount Then intCount = intReadCount
                    SSCryptoStream.Write(SSBuffer, 0, intCount)
                    intTotalCount += SSBuffer.Length
                    System.Windows.Forms.Application.DoEvents()
                Loop
                SSCryptoStream.Close()
                SSFileRead.Close()
                SSFileWrite.Close()
                OutputFile = SSEncryptedFile
                IV = SSEncryption.IV
                SSFileRead.Dispose()
                SSFileWrite.Dispose()
            Catch
                SSFileRead.Close()
                SSFileWrite.Close()
            End Try
            SSErrors.HasErrors = False
            SSErrors.Message = String.Empty
            SSErrors.Description = String.Empty
        Catch ex As Exception
            SSErrors.HasErrors = True
            SSErrors.Message = ex.Message
            SSErrors.Description = "Encryption process has failed."
        End Try
    End Sub

    ''' <summary>
    ''' Decrypts a file and saves it.
    ''' </summary>
    ''' <param name="InputFile">File to decrypt.</param>
    ''' <param name="Key">Key used to decrypt the file.</param>
    ''' <param name="OutputFile">Decrypted file.</param>
    ''' <param name="IV">Initialization Vector used to encrypt.</param>
    ''' <remarks>It the output file is existing, it is deleted with no warning before the file is created.</remarks>
    Public Sub DecryptFile(ByVal InputFile As String, ByVal Key() As Byte, ByVal OutputFile As String, ByVal IV() As Byte)
        Dim SSEncryptedFile As String = InputFile
        Dim SSDecryptedFile As String = OutputFile
        If My.Computer.FileSystem.FileExists(SSDecryptedFile) Then
            My.Computer.FileSystem.DeleteFile(SSDecryptedFile)
        End If
        Dim SSFileRead As New FileStream(SSEncryptedFile, FileMode.Open, FileAccess.Read)
        Dim SSFileWrite As New FileStream(SSDecryptedFile, FileMode.OpenOrCreate, FileAccess.Write)
        Try
            Dim SSEncryption As SymmetricAlgorithm = New RC2CryptoServiceProvider
            SSEncryption.Key = Key
            SSEncryption.IV = IV
            SSEncryption.Padding = PaddingMode.PKCS7
            Dim SSBuffer(999999) As Byte
            Dim intCount, intReadCount As Integer
            Dim intTotalCount As Long
            intCount = 1000000
            Dim SSDecrypt As ICryptoTransform = SSEncryption.CreateDecryptor()
            Dim SSCryptoStream As New CryptoStream(SSFileWrite, SSDecrypt, CryptoStreamMode.Write)
            Do Until intTotalCount >= SSFileRead.Length
                intReadCount = SSFileRead.Read(SSBuffer, 0, intCount)
                If intReadCount <> intCount Then intCount = intReadCount
                SSCryptoStream.Write(SSBuffer, 0, intCount)
                intTotalCount += intCount
                System.Windows.Forms.Application.DoEvents()
            Loop
            SSCryptoStream.Close()
        Finally
            SSFileRead.Close()
            SSFileWrite.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Save one BLOB in the database from a file.
    ''' </summary>
    ''' <param name="DestinationRow">DataRow where the BLOB is saved.</param>
    ''' <param name="DestinationColumnName">Name of Destination column.</param>
    ''' <param name="SourceLocation">String identifying the location of the file to be read.</param>
    ''' <returns>SSErrors structure. HasErrors is True if read failed for any reason. The message brings more details. The Source Location used as a parameter is added to the message.</returns>
    Public Function SaveBLOB(ByRef DestinationRow As DataRow, ByVal DestinationColumnName As String, ByVal SourceLocation As String) As SSErrors
        Dim SSErrors As New SSErrors
        Dim strFilePath As String = String.Empty
        Try
            strFilePath = SourceLocation
            Dim SSReader As New FileStream(strFilePath, FileMode.Open, FileAccess.Read)
            Dim SSBuffer() As Byte = New Byte() {}
            Dim SSBinaryReader As New BinaryReader(SSReader)
            SSBuffer = SSBinaryReader.ReadBytes(CType(FileLen(strFilePath), Integer))
            DestinationRow.Item(DestinationColumnName) = SSBuffer
            SSReader.Dispose()
            SSBinaryReader.Close()
        Catch ex As Exception
            SSErrors.HasErrors = True
            SSErrors.Description = "Read File and Save has failed."
            SSErrors.Message = ex.Message
            Return SSErrors
        End Try
        System.Windows.Forms.Application.DoEvents()
        SSErrors.HasErrors = False
        SSErrors.Description = String.Empty
        SSErrors.Message = String.Empty
        Return SSErrors
    End Function

    ''' <summary>
    ''' Saves one BLOB in the database to an existing file.
    ''' </summary>
    ''' <param name="SourceRow">DataRow where BLOBS are read.</param>
    ''' <param name="SourceColumnName">Name of Source column.</param>
    ''' <param name="DestinationStream">IOSteam where Data will be written. Destination Stream must be newly created and can be a file, a memory stream or any other acceptable input for Binary Writer.</param>
    Public Sub ReadBLOB(ByVal SourceRow As DataRow, ByVal SourceColumnName As String, ByRef DestinationStream As Stream)
        Dim SSErrors As New SSErrors
        Dim strFilePath As String = String.Empty
        Try
            Dim SSBuffer() As Byte = SourceRow.Item(SourceColumnName)
            Dim SSWriter As New BinaryWriter(DestinationStream)
            SSWriter.Write(SSBuffer)
        Catch ex As Exception
            SSErrors.HasErrors = True
            SSErrors.Description = "Save BLOB has failed."
            SSErrors.Message = ex.Message
            Me.SSErrors = SSErrors
            Exit Sub
        End Try
        System.Windows.Forms.Application.DoEvents()
        SSErrors.HasErrors = False
        SSErrors.Description = String.Empty
        SSErrors.Message = String.Empty
        Me.SSErrors = SSErrors
    End Sub


    Private Sub dataUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles SSAdapt.RowUpdating
        RaiseEvent BeforeUpdate(sender, e)
    End Sub

    Private Sub dataUpdated(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatedEventArgs) Handles SSAdapt.RowUpdated
        RaiseEvent AfterUpdate(sender, e)
    End Sub

    Public Function FindSingle(ByVal SSTable As DataTable, ByVal SearchColumn As String, ByVal ReturnColumn As String, ByVal SearchValue As String) As SSFind
        Dim SSFind As SSFind
        SSFind.RowNumbers = New List(Of Integer)
        SSFind.Rows = New List(Of DataRow)
        Dim strFindString As String = String.Empty
        strFindString = SearchColumn & "='" & Replace(SearchValue, "'", "''") & "'"
        Dim SSFoundRows() As DataRow
        Try
            SSFoundRows = SSTable.Select(strFindString)
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Bad argument - Column is incorrect or Value is not in the format of the column."
            Me.SSErrors.Message = ex.Message
            Return Nothing
        End Try
        Try
            Select Case SSFoundRows.Length
                Case Is <> 0
                    SSFind.RowNumbers.Add(SSTable.Rows.IndexOf(SSFoundRows(0)))
                    SSFind.ReturnValue = SSFoundRows(0).Item(ReturnColumn).ToString
                    SSFind.Rows = Nothing
                    Return SSFind
                Case Else
                    SSFind.RowNumbers = Nothing
                    SSFind.ReturnValue = Nothing
                    SSFind.Rows = Nothing
                    Return SSFind
            End Select
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Invalid conversion is attempted. Wrong Return value."
            Me.SSErrors.Message = ex.Message
            Return Nothing
        End Try


    End Function

    Public Function FindMultiple(ByVal SSTable As DataTable, ByVal SearchColumn As String, ByVal SearchValue As String) As SSFind
        Dim SSFind As SSFind
        SSFind.RowNumbers = New List(Of Integer)
        SSFind.Rows = New List(Of DataRow)
        Dim strFindString As String = String.Empty
        strFindString = SearchColumn & "='" & Replace(SearchValue, "'", "''") & "'"
        Dim SSFoundRows() As DataRow
        Try
            SSFoundRows = SSTable.Select(strFindString)
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Bad argument - Column is incorrect or Value is not in the format of the column."
            Me.SSErrors.Message = ex.Message
            Return Nothing
        End Try
        Try
            Dim SSRow As DataRow
            For Each SSRow In SSFoundRows
                SSFind.RowNumbers.Add(SSTable.Rows.IndexOf(SSRow))
                SSFind.Rows.Add(SSRow)
            Next
            Return SSFind
        Catch ex As Exception
            Me.SSErrors.HasErrors = True
            Me.SSErrors.Description = "Invalid conversion is attempted. Wrong Return value."
            Me.SSErrors.Message = ex.Message
            Return Nothing
        End Try
    End Function

    Private SSCommand As New SqlCommand

    Private SSParameters As SqlParameterCollection
    Public Property Parameters() As SqlParameterCollection
        Get
            Return Me.SSParameters
        End Get
        Set(ByVal Value As SqlParameterCollection)
            Me.SSParameters = Value
        End Set
    End Property

End Class
