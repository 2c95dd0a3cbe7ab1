''' <summary>
''' The parts of SSData that need no SQL Server: the connection string, XML, BLOBs, encryption and
''' find.
''' </summary>
Public Class SSDataTests
    Implements IDisposable

    Private ReadOnly Folder As String = NewFolder()

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub LocationGivesAConnectionStringSqlClientTakes()
        Dim data As New SSData("db.example", True)
        Assert.Equal("db.example", CType(data.Connection, SqlClient.SqlConnection).DataSource)
    End Sub

    <Fact>
    Public Sub GetDataWithoutSelectCommandSetsErrors()
        Dim data As New SSData
        Assert.Equal(0, data.GetData(New DataTable).Rows.Count)
        Assert.True(data.Errors.HasErrors)
    End Sub

#Region "XML"

    <Fact>
    Public Sub TableWrittenToXmlReadsBack()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
        data.WriteTableToXMLFile(file, AgeTable(), "Person")
        Dim back As DataTable = data.ReadTableFromXMLFile(AgeTable().Clone(), file, "Person")
        Assert.False(data.Errors.HasErrors)
        Assert.Equal(New String() {"Ann", "Bob", "Cy"}, Column(back, "Name"))
        Assert.Equal(New String() {"30", "40", "40"}, Column(back, "Age"))
    End Sub

    <Fact>
    Public Sub StreamedXmlWriterReadsBack()
        Dim data As New SSData
        Dim file As String = Path.Combine(Folder, "ages.xml")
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
        Assert.Equal(New Byte() {1, 2, 3, 4, 5}, back.Rows(0)("Photo"))
    End Sub

    <Fact>
    Public Sub ReadingAMissingXmlFileSetsErrors()
        Dim data As New SSData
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
        Assert.False(data.SaveBLOB(row, "Photo", file).HasErrors)
        Dim back As Stream = New MemoryStream
        data.ReadBLOB(row, "Photo", back)
        Assert.Equal(New Byte() {0, 1, 2, 255}, CType(back, MemoryStream).ToArray())
    End Sub

    <Fact>
    Public Sub ReadBlobOfATextColumnSetsErrors()
        Dim data As New SSData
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
        data.EncryptFile(plain, Path.Combine(Folder, "secret.bin"), iv, key)
        Assert.NotEqual(IO.File.ReadAllBytes(plain), IO.File.ReadAllBytes(Path.Combine(Folder, "secret.bin")))
        data.DecryptFile(Path.Combine(Folder, "secret.bin"), key, Path.Combine(Folder, "back.txt"), iv)
        Assert.Equal(IO.File.ReadAllBytes(plain), IO.File.ReadAllBytes(Path.Combine(Folder, "back.txt")))
    End Sub

#End Region

#Region "Find"

    <Fact>
    Public Sub FindSingleReturnsTheFirstMatch()
        Dim found As SSFind = New SSData().FindSingle(AgeTable(), "Age", "Name", "40")
        Assert.Equal("Bob", found.ReturnValue)
        Assert.Equal(New Integer() {1}, found.RowNumbers)
    End Sub

    <Fact>
    Public Sub FindMultipleReturnsEveryMatch()
        Dim t As DataTable = AgeTable()
        Dim found As SSFind = New SSData().FindMultiple(t, "Age", "40")
        Assert.Equal(New Integer() {1, 2}, found.RowNumbers)
        Assert.Equal(New DataRow() {t.Rows(1), t.Rows(2)}, found.Rows)
    End Sub

    <Fact>
    Public Sub FindSingleWithAnUnknownReturnColumnSetsErrors()
        Dim data As New SSData
        data.FindSingle(AgeTable(), "Age", "Height", "40")
        Assert.True(data.Errors.HasErrors)
    End Sub

#End Region

End Class
