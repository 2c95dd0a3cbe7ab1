''' <summary>
''' The data-set rules that the windows' lookups and reports rest on, run in this process.
''' </summary>
Public Class DataSetTests

    ''' <summary>A key cell left empty in an earlier row does not hide the row that matches.</summary>
    <Fact>
    Public Sub FindRowByColumnPassesOverARowWithoutAKey()
        Dim Table As New SearchableDataTable("Subject")
        Table.Columns.Add("ID")
        Table.Columns.Add("Name")
        Table.Rows.Add(DBNull.Value, "No key")
        Table.Rows.Add("S2", "Second")
        Dim Found As Main.LookupResult = Table.FindRowByColumn("ID", "Name", "S2")
        Assert.Equal(1L, Found.Ticks)
        Assert.Equal("Second", Found.Label)
    End Sub

    ''' <summary>The students table raises each of its row events in that event's phase.</summary>
    <Fact>
    Public Sub StudentsTableRaisesEachRowEventInItsPhase()
        Dim Students As New Report_Dataset.StudentsDataTable()
        Dim Seen As New List(Of String)
        AddHandler Students.StudentsRowChanging, Sub(s, e) Seen.Add("changing " & e.GetStudentsRow().RowState.ToString())
        AddHandler Students.StudentsRowChanged, Sub(s, e) Seen.Add("changed " & e.GetStudentsRow().RowState.ToString())
        AddHandler Students.StudentsRowDeleting, Sub(s, e) Seen.Add("deleting " & e.GetStudentsRow().RowState.ToString())
        AddHandler Students.StudentsRowDeleted, Sub(s, e) Seen.Add("deleted " & e.GetStudentsRow().RowState.ToString())
        Dim Row As Report_Dataset.StudentsRow = Students.NewStudentsRow()
        For Each Column As DataColumn In Students.Columns
            If Not Column.AllowDBNull Then Row(Column) = If(Column.DataType Is GetType(String), "x", Activator.CreateInstance(Column.DataType))
        Next
        Students.Rows.Add(Row)
        Assert.Equal({"changing Detached", "changed Added"}, Seen)
        Students.AcceptChanges()
        Seen.Clear()
        Row.Delete()
        Assert.Equal({"deleting Unchanged", "deleted Deleted"}, Seen)
    End Sub

End Class
