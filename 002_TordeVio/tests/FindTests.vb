Public Class FindTests
    <Fact>
    Public Sub FindSingleOnCompact()
        Dim t As New DataTable
        t.Columns.Add("Name")
        t.Columns.Add("Age")
        t.Rows.Add("Ann", "30")
        t.Rows.Add("Bob", "40")
        Dim found As SSFind = New SSDataCompact().FindSingle(t, "Name", "Age", "Bob")
        Assert.Equal("40", found.ReturnValue)
    End Sub
End Class
