Public Class SSLogTests
    Implements IDisposable

    Private ReadOnly Folder As String = NewFolder()
    Private ReadOnly Log As New SSLog
    Private LogTable As New DataTable

    Public Sub New()
        LogTable.Columns.Add("LogId", GetType(Guid))
        LogTable.Columns.Add("TableName")
        LogTable.Columns.Add("LogType")
        LogTable.Columns.Add("UsernameUpdated")
        LogTable.Columns.Add("DateUpdated", GetType(Date))
        LogTable.Columns.Add("RowId")
        LogTable.Columns.Add("LogEntry")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' A saved row LogId L1, Name P1.
    ''' </summary>
    Private Function SavedRow() As DataRow
        Dim t As New DataTable("People")
        t.Columns.Add("LogId")
        t.Columns.Add("Name")
        t.Rows.Add("L1", "P1")
        t.AcceptChanges()
        Return t.Rows(0)
    End Function

    Private Function CeArgs(ByVal Row As DataRow, ByVal Type As StatementType) As SqlCeRowUpdatingEventArgs
        Return New SqlCeRowUpdatingEventArgs(Row, Nothing, Type, New Common.DataTableMapping)
    End Function

    <Fact>
    Public Sub UpdateEventOfSqlServerCeAddsAnAuditRow()
        Dim connection As New SqlCeConnection("Data Source=" & PeopleFile(Folder, 2))
        Dim adapter As New SqlCeDataAdapter With {.SelectCommand = New SqlCeCommand With {.Connection = connection, .CommandText = "SELECT * FROM People"}}
        Dim builder As New SqlCeCommandBuilder(adapter)
        Dim people As New DataTable
        adapter.Fill(people)
        AddHandler adapter.RowUpdating, Sub(sender As Object, e As SqlCeRowUpdatingEventArgs) Log.PerformLog(e.Row, e, "ann", "People", LogTable)
        people.Rows(1)("Name") = "X"
        adapter.Update(people)
        Assert.Equal(1, LogTable.Rows.Count)
        With LogTable.Rows(0)
            Assert.Equal("People Update ann L2", .Item("TableName") & " " & .Item("LogType") & " " & .Item("UsernameUpdated") & " " & .Item("RowId"))
            Assert.Equal("Name: From 'P2' to 'X'." & Environment.NewLine, .Item("LogEntry"))
        End With
    End Sub

    <Fact>
    Public Sub UpdateEventOfSqlClientAddsAnAuditRow()
        Dim row As DataRow = SavedRow()
        row("Name") = "X"
        Log.PerformLog(row, New SqlClient.SqlRowUpdatingEventArgs(row, Nothing, StatementType.Update, New Common.DataTableMapping), "ann", "People", LogTable)
        Assert.Equal("Name: From 'P1' to 'X'." & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
        Assert.Equal("L1", LogTable.Rows(0)("RowId"))
    End Sub

    <Fact>
    Public Sub ExceptionColumnsAreLoggedByNameOnly()
        Dim row As DataRow = SavedRow()
        row("LogId") = "L9"
        row("Name") = "X"
        Log.ExceptionColumns.Add("Name")
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.Equal("LogId: From 'L1' to 'L9'." & Environment.NewLine & "Name: Exception" & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
    End Sub

    <Fact>
    Public Sub InsertLogsEveryAddedValue()
        Dim row As DataRow = SavedRow().Table.Rows.Add("L2", "P2")
        Log.PerformLog(row, CeArgs(row, StatementType.Insert), "ann", "People", LogTable)
        Assert.Equal("LogId: 'L2' added." & Environment.NewLine & "Name: 'P2' added." & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
    End Sub

    <Fact>
    Public Sub DeleteLogsTheOriginalValuesWithoutRowId()
        Dim row As DataRow = SavedRow()
        row.Delete()
        Log.PerformLog(row, CeArgs(row, StatementType.Delete), "ann", "People", LogTable)
        Assert.Equal("LogId: 'L1' deleted." & Environment.NewLine & "Name: 'P1' deleted." & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
        Assert.Equal(DBNull.Value, LogTable.Rows(0)("RowId"))
    End Sub

    <Fact>
    Public Sub UnchangedRowAddsNoAuditRow()
        Dim row As DataRow = SavedRow()
        row("Name") = "P1"
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.Equal(0, LogTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub RowWithoutLogIdSetsErrorsAndAddsNoAuditRow()
        Dim row As DataRow = SavedRow()
        row.Table.Columns.Remove("LogId")
        row("Name") = "X"
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
        Assert.Equal(0, LogTable.Rows.Count)
    End Sub

End Class
