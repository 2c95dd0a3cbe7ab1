''' <summary>
''' The SSDataCompact half: 25 people at 10 a page.
''' </summary>
Public Class SSPageNavigatorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temp folder holding a SQL Compact file of 25 people. Dispose deletes
    ''' the folder and its contents.
    ''' </summary>
    Private ReadOnly Folder As String = NewFolder()
    Private Data As New SSDataCompact(PeopleFile(Folder, 25))
    Private ReadOnly Navigator As New SSPageNavigator

    Public Sub New()
        Data.SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"
        ' RecordSize 10 splits the 25 rows into pages that start at P1, P11 and P21.
        Data.FetchLimit = New SSResultLimitValues With {.RecordSize = 10, .SourceTable = "People"}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' The first name on the page, then the flags First, Previous, Next, Last as 0 or 1.
    ''' </summary>
    Private Function Page(ByVal t As DataTable) As String
        ' The flags are read only after SetReportNavigation has set them for this page.
        Navigator.SetReportNavigation(t, Data)
        With Navigator
            ' In VB, True converts to -1, so negating CInt prints each link flag as 0 or 1.
            Return t.Rows(0)("Name") & " " & -CInt(.First_Page_Link) & -CInt(.Previous_Page_Link) & -CInt(.Next_Page_Link) & -CInt(.Last_Page_Link)
        End With
    End Function

    <Fact>
    Public Sub PagesGoFirstNextLastPreviousWithTheirLinks()
        ' On the first page only Next and Last are on (0011). On a middle page all four are on
        ' (1111). On the last page only First and Previous are on (1100).
        Assert.Equal("P1 0011", Page(Navigator.FirstPage(Data)))
        Assert.Equal("P11 1111", Page(Navigator.NextPage(Data)))
        Assert.Equal("P21 1100", Page(Navigator.LastPage(Data)))
        Assert.Equal("P11 1111", Page(Navigator.PreviousPage(Data)))
    End Sub

    <Fact>
    Public Sub NextPagePastTheEndShowsTheLastFullPage()
        Navigator.FirstPage(Data)
        Navigator.LastPage(Data)
        ' Next from the last page does not give the five-row tail. It gives the last ten rows, P16
        ' to P25.
        Dim t As DataTable = Navigator.NextPage(Data)
        Assert.Equal(10, t.Rows.Count)
        Assert.Equal("P16", t.Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub PreviousPageFromTheFirstPageStaysOnIt()
        Navigator.FirstPage(Data)
        ' Previous from page one returns page one again rather than an empty table.
        Assert.Equal("P1", Navigator.PreviousPage(Data).Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub PagingWithoutDataSetsErrors()
        ' CType types Nothing as SSDataCompact so the right overload is chosen. The failure is
        ' recorded in Errors, not thrown.
        Navigator.NextPage(CType(Nothing, SSDataCompact))
        Assert.True(Navigator.Errors.HasErrors)
        Assert.Equal("The following error has occurred attempting to move to another page.", Navigator.Errors.Description)
    End Sub

End Class

''' <summary>
''' The SSData half, on the SQL Server stand-in: people at 10 a page.
''' </summary>
<Collection("SQL Server")>
Public Class SSPageNavigatorOverSSDataTests

    Private ReadOnly Server As SqlServerFixture
    Private ReadOnly Navigator As New SSPageNavigator
    Private Data As SSData

    ''' <summary>
    ''' xUnit passes in the single SqlServerFixture shared by the SQL Server collection.
    ''' </summary>
    Public Sub New(ByVal Server As SqlServerFixture)
        Me.Server = Server
    End Sub

    Private Sub People(ByVal Count As Integer)
        ' Each call creates a new database on the shared server, so tests never see each other's
        ' rows.
        Data = New SSData With {.ConnectionString = Server.People(Count), .SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"}
        Data.FetchLimit = New SSResultLimitValues With {.RecordSize = 10, .SourceTable = "People"}
    End Sub

    ''' <summary>
    ''' The first name on the page, then the flags First, Previous, Next, Last as 0 or 1.
    ''' </summary>
    Private Function Page(ByVal t As DataTable) As String
        Navigator.SetReportNavigation(t, Data)
        With Navigator
            Return t.Rows(0)("Name") & " " & -CInt(.First_Page_Link) & -CInt(.Previous_Page_Link) & -CInt(.Next_Page_Link) & -CInt(.Last_Page_Link)
        End With
    End Function

    <Fact>
    Public Sub PagesGoFirstNextLastPreviousWithTheirLinks()
        People(25)
        Assert.Equal("P1 0011", Page(Navigator.FirstPage(Data)))
        Assert.Equal("P11 1111", Page(Navigator.NextPage(Data)))
        Assert.Equal("P21 1100", Page(Navigator.LastPage(Data)))
        Assert.Equal("P11 1111", Page(Navigator.PreviousPage(Data)))
    End Sub

    <Fact>
    Public Sub NextPagePastTheEndShowsTheLastFullPage()
        People(25)
        Navigator.FirstPage(Data)
        Navigator.LastPage(Data)
        Dim t As DataTable = Navigator.NextPage(Data)
        Assert.Equal(10, t.Rows.Count)
        Assert.Equal("P16", t.Rows(0)("Name"))
    End Sub

    <Fact>
    Public Sub WholePagesEndOnAFullLastPage()
        People(20)
        Assert.Equal("P1 0011", Page(Navigator.FirstPage(Data)))
        ' With 20 rows the last page is a full P11 to P20, and Previous from there goes back to
        ' P1.
        Assert.Equal("P11 1100", Page(Navigator.LastPage(Data)))
        Assert.Equal("P1 0011", Page(Navigator.PreviousPage(Data)))
    End Sub

    <Fact>
    Public Sub OnePageHasNoLinks()
        People(5)
        ' Five rows fit on one page, so all four links are off.
        Assert.Equal("P1 0000", Page(Navigator.FirstPage(Data)))
    End Sub

End Class
