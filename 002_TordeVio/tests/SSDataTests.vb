''' <summary>
''' SSData: the connection string, reads and transactions on the SQL Server stand-in, XML, BLOBs,
''' encryption and find.
''' </summary>
<Collection("SQL Server")>
Public Class SSDataTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance per test, so each test has its own empty folder, deleted with
    ''' its files by Dispose.
    ''' </summary>
    Private ReadOnly Folder As String = NewFolder()
    Private ReadOnly Server As SqlServerFixture

    ''' <summary>
    ''' xUnit injects the shared fixture of the "SQL Server" collection here. Server.People(n) gives
    ''' a connection string for a People table holding n rows.
    ''' </summary>
    Public Sub New(ByVal Server As SqlServerFixture)
        Me.Server = Server
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' 25 people on the stand-in, read 10 at a time from StartRow.
    ''' </summary>
    Private Function People(ByVal StartRow As Integer) As SSData
        ' StartRow is a zero-based offset. With 25 rows and RecordSize 10, People(0) yields blocks
        ' of 10, 10 and 5, and People(5) begins at P6.
        Dim data As New SSData With {.ConnectionString = Server.People(25), .SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"}
        data.FetchLimit = New SSResultLimitValues With {.StartRow = StartRow, .RecordSize = 10, .SourceTable = "People"}
        Return data
    End Function

    <Fact>
    Public Sub LocationGivesAConnectionStringSqlClientTakes()
        Dim data As New SSData("db.example", True)
        ' The location given to the constructor becomes the DataSource of the SqlClient connection
        ' the object exposes.
        Assert.Equal("db.example", CType(data.Connection, SqlClient.SqlConnection).DataSource)
    End Sub

    <Fact>
    Public Sub GetDataWithoutSelectCommandSetsErrors()
        Dim data As New SSData
        ' With no SelectCommand, GetData hands back an empty table and records the error rather
        ' than throwing.
        Assert.Equal(0, data.GetData(New DataTable).Rows.Count)
        Assert.True(data.Errors.HasErrors)
    End Sub

#Region "Reads and transactions"

    <Fact>
    Public Sub GetDataFetchNextAndRequeryWalkTheTableInBlocks()
        Dim data As SSData = People(0)
        ' True applies FetchLimit: rows P1 to P10 come back, while Count holds the full 25 as a
        ' Long.
        Dim t As DataTable = data.GetData(New DataTable, True)
        Assert.Equal(25L, data.Count)
        Assert.Equal(10, t.Rows.Count)
        Assert.False(data.EOF)
        ' FetchNext reuses the table for the next block, P11 to P20; the following call gets the
        ' 5-row tail and sets EOF.
        data.FetchNext(t)
        Assert.Equal("P11", t.Rows(0)("Name"))
        data.FetchNext(t)
        Assert.Equal(5, t.Rows.Count)
        Assert.True(data.EOF)
        ' Requery rereads the block just fetched, so after the tail the table again holds P21 to
        ' P25.
        t = data.Requery(t)
        Assert.Equal(New String() {"P21", "P22", "P23", "P24", "P25"}, Column(t, "Name"))
    End Sub

    <Fact>
    Public Sub FetchNextFollowsABlockThatStartsPastRowZero()
        Dim data As SSData = People(5)
        Dim t As DataTable = data.GetData(New DataTable, True)
        Assert.Equal("P6", t.Rows(0)("Name"))
        ' The second block begins at offset 5 + 10 = 15, which is P16, so FetchNext advances from
        ' the StartRow given.
        data.FetchNext(t)
        Assert.Equal("P16", t.Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub GetDataHandsTheParametersToTheSelect()
        Dim data As SSData = People(0)
        data.SelectCommand = "SELECT Id, Name FROM People WHERE Id <= @Last ORDER BY Id"
        ' The parameter is passed to the select as added. @Last = 3 keeps Ids 1 to 3, and Count
        ' follows the filtered result, 3, not the table's 25.
        data.Parameters.AddWithValue("@Last", 3)
        Assert.Equal(New String() {"P1", "P2", "P3"}, Column(data.GetData(New DataTable), "Name"))
        Assert.Equal(3L, data.Count)
    End Sub

    <Fact>
    Public Sub EndTransactionRollsBackOrCommits()
        Dim data As SSData = People(0)
        data.GetData(New DataTable)
        data.BeginTransaction()
        ' Run is given the object's own connection and transaction, and the GetData that follows
        ' sees 'X', so this object's reads run inside its open transaction.
        Run(data.Connection, "UPDATE People SET Name = 'X' WHERE Id = 1", data.Transaction)
        Assert.Equal("X", data.GetData(New DataTable).Rows(0)("Name"))
        Assert.Equal(25L, data.Count)
        ' False rolls the change back without error; True below commits it, and later reads keep
        ' 'X'.
        data.EndTransaction(False)
        Assert.False(data.Errors.HasErrors)
        Assert.Equal("P1", data.GetData(New DataTable).Rows(0)("Name"))
        data.BeginTransaction()
        Run(data.Connection, "UPDATE People SET Name = 'X' WHERE Id = 1", data.Transaction)
        data.EndTransaction(True)
        Assert.False(data.Errors.HasErrors)
        Assert.Equal("X", data.GetData(New DataTable).Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub UpdateWritesOnCommitOnlyAndBeforeUpdateFeedsTheLog()
        Dim data As New SSData With {.ConnectionString = Server.People(3), .SelectCommand = "SELECT * FROM People ORDER BY Id"}
        Dim log As New SSLog
        Dim logTable As DataTable = TestData.LogTable()
        ' The handler runs for each row the adapter is about to send, and PerformLog adds one
        ' entry to logTable. That DataTable lives in memory, so a database rollback does not
        ' remove its rows.
        AddHandler data.BeforeUpdate, Sub(sender As Object, e As SqlRowUpdatingEventArgs) log.PerformLog(e.Row, e, "ann", "People", logTable)
        Dim t As DataTable = data.GetData(New DataTable)
        t.Rows(0)("Name") = "X"
        data.BeginTransaction()
        data.Update(t)
        ' The rollback keeps P1 in the table, but BeforeUpdate has already logged the change,
        ' which is why two log rows exist at the end.
        data.EndTransaction(False)
        Assert.Equal("P1", data.GetData(New DataTable).Rows(0)("Name"))
        ' Reloading gives a table where only row 1 changes, P2 to Y.
        t = data.GetData(New DataTable)
        t.Rows(1)("Name") = "Y"
        data.BeginTransaction()
        data.Update(t)
        Assert.False(data.Errors.HasErrors)
        data.EndTransaction(True)
        Assert.Equal(New String() {"P1", "Y", "P3"}, Column(data.GetData(New DataTable), "Name"))
        Assert.Equal(2, logTable.Rows.Count)
        With logTable.Rows(1)
            Assert.Equal("People Update ann L2", .Item("TableName") & " " & .Item("LogType") & " " & .Item("UsernameUpdated") & " " & .Item("RowId"))
            ' A changed column is logged as "Column: From 'old' to 'new'." ending in a newline.
            Assert.Equal("Name: From 'P2' to 'Y'." & Environment.NewLine, .Item("LogEntry"))
        End With
    End Sub

    <Fact>
    Public Sub UpdateBeforeBeginTransactionSetsErrors()
        Dim data As SSData = People(0)
        Dim t As DataTable = data.GetData(New DataTable)
        t.Rows(0)("Name") = "X"
        ' Update without a prior BeginTransaction records an error instead of writing.
        data.Update(t)
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub SetTransactionReadsInsideTheCallersTransaction()
        Dim data As SSData = People(0)
        Dim connection As New SqlConnection(data.ConnectionString)
        connection.Open()
        Dim transaction As SqlTransaction = connection.BeginTransaction()
        ' The insert of row 26 is uncommitted, on a connection the test owns.
        Run(connection, "INSERT INTO People (Id, Name) VALUES (26, 'P26')", transaction)
        data.Transaction = transaction
        ' With the transaction assigned and then the connection handed over, no error is recorded.
        ' GetData reads through the caller's transaction and counts the uncommitted row, 26 in
        ' all.
        data.SetTransaction(connection)
        Assert.False(data.Errors.HasErrors)
        Assert.Equal(26, data.GetData(New DataTable).Rows.Count)
        transaction.Rollback()
        connection.Close()
        ' Once the caller has rolled back and closed, ReleaseTransaction lets the object read on
        ' its own again without error, and the count is back to 25.
        data.ReleaseTransaction()
        Assert.False(data.Errors.HasErrors)
        Assert.Equal(25, data.GetData(New DataTable).Rows.Count)
    End Sub

    <Fact>
    Public Sub GetDataWithLimitButNoFetchLimitSetsErrors()
        Dim data As New SSData With {.ConnectionString = Server.People(1), .SelectCommand = "SELECT * FROM People"}
        ' The limited read is requested with no FetchLimit set, so no rows are read and an error
        ' is recorded.
        Assert.Equal(0, data.GetData(New DataTable, True).Rows.Count)
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub GetDataOnAMissingTableSetsErrors()
        Dim data As New SSData With {.ConnectionString = Server.People(1), .SelectCommand = "SELECT * FROM Nobody"}
        ' The select names a table that doesn't exist; GetData returns no rows and records the
        ' error.
        Assert.Equal(0, data.GetData(New DataTable).Rows.Count)
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub FetchNextBeforeGetDataSetsErrors()
        Dim t As New DataTable
        Dim data As SSData = People(0)
        data.FetchNext(t)
        ' FetchNext with no earlier limited GetData clears the caller's variable to Nothing, which
        ' requires the table to be passed ByRef.
        Assert.Null(t)
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub BeginTransactionOnAMissingTableSetsErrors()
        Dim data As New SSData With {.ConnectionString = Server.People(1), .SelectCommand = "SELECT * FROM Nobody"}
        data.BeginTransaction()
        ' The error must be set by BeginTransaction itself, with no read before it, while the
        ' select names a missing table.
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub EndTransactionWithoutBeginSetsErrors()
        Dim data As SSData = People(0)
        ' Ending a transaction that was never begun records an error.
        data.EndTransaction()
        Assert.True(data.Errors.HasErrors)
    End Sub

#End Region

#Region "XML"

    <Fact>
    Public Sub TableWrittenToXmlReadsBack()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
        data.WriteTableToXMLFile(file, AgeTable(), "Person")
        ' Rows are written as Person elements; reading them back needs a table with the same
        ' columns, here a Clone that carries only the schema.
        Dim back As DataTable = data.ReadTableFromXMLFile(AgeTable().Clone(), file, "Person")
        Assert.False(data.Errors.HasErrors)
        Assert.Equal(New String() {"Ann", "Bob", "Cy"}, Column(back, "Name"))
        Assert.Equal(New String() {"30", "40", "40"}, Column(back, "Age"))
    End Sub

    <Fact>
    Public Sub XmlFileReadBackCanBeWrittenAgain()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
        data.WriteTableToXMLFile(file, AgeTable(), "Person")
        data.ReadTableFromXMLFile(AgeTable().Clone(), file, "Person")
        ' A second write to the file just read succeeds only if the read released it.
        data.WriteTableToXMLFile(file, AgeTable(), "Person")
        Assert.False(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub StreamedXmlWriterReadsBack()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
        ' BeginWriteTableToXML opens the file, each WriteNext appends one table's rows in order,
        ' and EndWriteTableToXML completes it. Two copies of three rows read back as six.
        data.BeginWriteTableToXML(file, "Person")
        data.WriteNext(AgeTable())
        data.WriteNext(AgeTable())
        data.EndWriteTableToXML()
        Dim back As DataTable = data.ReadTableFromXMLFile(AgeTable().Clone(), file, "Person")
        Assert.Equal(New String() {"Ann", "Bob", "Cy", "Ann", "Bob", "Cy"}, Column(back, "Name"))
    End Sub

    <Fact>
    Public Sub BlobReadFromXmlKeepsItsBytes()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
        data.WriteTableToXMLFile(file, AgeTable(), "Person")
        Dim back As DataTable = data.ReadTableFromXMLFile(AgeTable().Clone(), file, "Person")
        ' Row 0's Photo bytes survive the XML round trip unchanged.
        Assert.Equal(New Byte() {1, 2, 3, 4, 5}, back.Rows(0)("Photo"))
    End Sub

    <Fact>
    Public Sub ReadingAMissingXmlFileSetsErrors()
        Dim data As New SSData
        ' A missing file yields a table with no rows and a recorded error, not an exception.
        Assert.Equal(0, data.ReadTableFromXMLFile(AgeTable(), Path.Combine(Folder, "none.xml"), "Person").Rows.Count)
        Assert.True(data.Errors.HasErrors)
    End Sub

#End Region

#Region "BLOBs and encryption"

    <Fact>
    Public Sub BlobGoesFromFileToRowAndBack()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "photo.bin")
        IO.File.WriteAllBytes(file, New Byte() {0, 1, 2, 255})
        Dim row As DataRow = AgeTable().NewRow()
        ' SaveBLOB copies the file's bytes into the Photo column and returns an errors object;
        ' ReadBLOB writes those bytes to the stream.
        Assert.False(data.SaveBLOB(row, "Photo", file).HasErrors)
        Dim back As Stream = New MemoryStream
        data.ReadBLOB(row, "Photo", back)
        ' ToArray takes the whole buffer whatever the stream's position, so no rewind is needed.
        Assert.Equal(New Byte() {0, 1, 2, 255}, CType(back, MemoryStream).ToArray())
    End Sub

    <Fact>
    Public Sub SaveBlobListWithAMissingSecondFileSetsErrors()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "photo.bin")
        IO.File.WriteAllBytes(file, New Byte() {7})
        Dim t As DataTable = AgeTable()
        ' Rows and paths are matched by position, so the second row is paired with the file that
        ' doesn't exist.
        data.SaveBLOB(New List(Of DataRow) From {t.Rows(1), t.Rows(2)}, "Photo", New List(Of String) From {file, Path.Combine(Folder, "none.bin")})
        Assert.True(data.Errors.HasErrors)
        ' The first row keeps the bytes it received before the second file failed.
        Assert.Equal(New Byte() {7}, t.Rows(1)("Photo"))
    End Sub

    <Fact>
    Public Sub ReadBlobOfATextColumnSetsErrors()
        Dim data As New SSData
        ' Name holds text, so reading it as a BLOB records an error.
        data.ReadBLOB(AgeTable().Rows(0), "Name", New MemoryStream)
        Assert.True(data.Errors.HasErrors)
    End Sub

    <Fact>
    Public Sub EncryptedFileDecryptsToTheSameBytes()
        Dim data As New SSData
        Dim key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}
        Dim iv() As Byte = {8, 7, 6, 5, 4, 3, 2, 1}
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        IO.File.WriteAllText(plain, "hello world")
        ' EncryptFile takes source, destination, IV, key; DecryptFile takes source, key,
        ' destination, IV.
        data.EncryptFile(plain, Path.Combine(Folder, "secret.bin"), iv, key)
        Assert.NotEqual(IO.File.ReadAllBytes(plain), IO.File.ReadAllBytes(Path.Combine(Folder, "secret.bin")))
        data.DecryptFile(Path.Combine(Folder, "secret.bin"), key, Path.Combine(Folder, "back.txt"), iv)
        Assert.Equal(IO.File.ReadAllBytes(plain), IO.File.ReadAllBytes(Path.Combine(Folder, "back.txt")))
    End Sub

    <Fact>
    Public Sub FailedEncryptAndDecryptLeaveTheFilesFree()
        Dim data As New SSData
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        Dim secret As String = Path.Combine(Folder, "secret.bin")
        IO.File.WriteAllText(plain, "hello world")
        data.EncryptFile(plain, secret, {1}, {1})
        IO.File.WriteAllText(secret, "freed")
        ' With a one-byte key and IV, encrypting returns without throwing while decrypting throws.
        ' The writes around these calls fail with an IOException if either left a file open.
        Assert.ThrowsAny(Of Exception)(Sub() data.DecryptFile(plain, {1}, secret, {1}))
        IO.File.WriteAllText(plain, "freed")
        IO.File.WriteAllText(secret, "freed")
    End Sub

#End Region

#Region "Find"

    <Fact>
    Public Sub FindSingleReturnsTheFirstMatch()
        ' The arguments are the table, the searched column, the returned column and the value. The
        ' first Age of 40 is Bob's, at zero-based row 1.
        Dim found As SSFind = New SSData().FindSingle(AgeTable(), "Age", "Name", "40")
        Assert.Equal("Bob", found.ReturnValue)
        Assert.Equal(New Integer() {1}, found.RowNumbers)
    End Sub

    <Fact>
    Public Sub FindMultipleReturnsEveryMatch()
        Dim t As DataTable = AgeTable()
        Dim found As SSFind = New SSData().FindMultiple(t, "Age", "40")
        Assert.Equal(New Integer() {1, 2}, found.RowNumbers)
        ' Rows holds the table's own DataRow instances, since DataRow equality is by reference.
        Assert.Equal(New DataRow() {t.Rows(1), t.Rows(2)}, found.Rows)
    End Sub

    <Fact>
    Public Sub FindSingleWithAnUnknownReturnColumnSetsErrors()
        Dim data As New SSData
        ' Height is given as the column to return and does not exist in the age table.
        data.FindSingle(AgeTable(), "Age", "Height", "40")
        Assert.True(data.Errors.HasErrors)
    End Sub

#End Region

End Class
