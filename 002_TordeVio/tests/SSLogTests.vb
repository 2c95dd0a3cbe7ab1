''' <summary>
''' Checks SSLog.PerformLog, which compares a row's original and current values and adds one audit
''' row to LogTable, with a LogEntry of one line per column. Each test gets a fresh SSLog and an
''' empty LogTable, because xUnit builds the class anew for each test. SavedRow supplies an accepted
''' row, so later edits read as changes. The failure cases check that Errors is set and that no
''' audit row is added.
''' </summary>
Public Class SSLogTests

    Private ReadOnly Log As New SSLog
    Private ReadOnly LogTable As DataTable = TestData.LogTable()

    ''' <summary>
    ''' A saved row LogId L1, Name P1.
    ''' </summary>
    Private Function SavedRow() As DataRow
        Dim t As New DataTable("People")
        t.Columns.Add("LogId")
        t.Columns.Add("Name")
        t.Rows.Add("L1", "P1")
        ' AcceptChanges makes L1 and P1 the original values, so an edit reads as From 'L1' to
        ' 'L9'. Without it the row would still be Added.
        t.AcceptChanges()
        Return t.Rows(0)
    End Function

    Private Function CeArgs(ByVal Row As DataRow, ByVal Type As StatementType) As SqlCeRowUpdatingEventArgs
        Return New SqlCeRowUpdatingEventArgs(Row, Nothing, Type, New Common.DataTableMapping)
    End Function

    <Fact>
    Public Sub ExceptionColumnsAreLoggedByNameOnly()
        Dim row As DataRow = SavedRow()
        row("LogId") = "L9"
        row("Name") = "X"
        ' Name is in ExceptionColumns, so its line reads only "Exception", while LogId still logs
        ' both its old and new values.
        Log.ExceptionColumns.Add("Name")
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.Equal("LogId: From 'L1' to 'L9'." & Environment.NewLine & "Name: Exception" & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
    End Sub

    <Fact>
    Public Sub InsertLogsEveryAddedValue()
        ' Rows.Add gives an Added row with no original version, so each value is logged as added.
        Dim row As DataRow = SavedRow().Table.Rows.Add("L2", "P2")
        Log.PerformLog(row, CeArgs(row, StatementType.Insert), "ann", "People", LogTable)
        Assert.Equal("LogId: 'L2' added." & Environment.NewLine & "Name: 'P2' added." & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
    End Sub

    <Fact>
    Public Sub DeleteLogsTheOriginalValuesWithoutRowId()
        Dim row As DataRow = SavedRow()
        ' Delete leaves only the original version, so the entry uses L1 and P1 and RowId stays
        ' DBNull.
        row.Delete()
        Log.PerformLog(row, CeArgs(row, StatementType.Delete), "ann", "People", LogTable)
        Assert.Equal("LogId: 'L1' deleted." & Environment.NewLine & "Name: 'P1' deleted." & Environment.NewLine, LogTable.Rows(0)("LogEntry"))
        Assert.Equal(DBNull.Value, LogTable.Rows(0)("RowId"))
    End Sub

    <Fact>
    Public Sub UnchangedRowAddsNoAuditRow()
        Dim row As DataRow = SavedRow()
        ' Assigning the value the row already had leaves nothing different, so no audit row is
        ' written.
        row("Name") = "P1"
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.Equal(0, LogTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub RowWithoutLogIdSetsErrorsAndAddsNoAuditRow()
        Dim row As DataRow = SavedRow()
        ' With no LogId column in the source row, PerformLog sets Errors instead of logging.
        row.Table.Columns.Remove("LogId")
        row("Name") = "X"
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
        Assert.Equal(0, LogTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub LogTableWithoutLogEntrySetsErrorsAndAddsNoAuditRow()
        Dim row As DataRow = SavedRow()
        row("Name") = "X"
        LogTable.Columns.Remove("LogEntry")
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
        ' The second call passes SqlRowUpdatingEventArgs in place of the SQL Compact args, and it
        ' takes the same error path.
        Log.PerformLog(row, New SqlRowUpdatingEventArgs(row, Nothing, StatementType.Update, New Common.DataTableMapping), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
        Assert.Equal(0, LogTable.Rows.Count)
    End Sub

    <Fact>
    Public Sub FailedAddKeepsTheErrors()
        Dim row As DataRow = SavedRow()
        row("Name") = "X"
        ' A non-null column that PerformLog leaves empty makes adding the audit row fail. Errors
        ' is set for both kinds of event args, and nothing is thrown out to the test.
        LogTable.Columns.Add("Required").AllowDBNull = False
        Log.PerformLog(row, CeArgs(row, StatementType.Update), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
        Log.PerformLog(row, New SqlRowUpdatingEventArgs(row, Nothing, StatementType.Update, New Common.DataTableMapping), "ann", "People", LogTable)
        Assert.True(Log.Errors.HasErrors)
    End Sub

End Class
