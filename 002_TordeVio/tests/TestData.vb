' The WinForms tests share one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Fresh temp folders, a SQL Compact file of people and small tables for the tests.
''' </summary>
Public Module TestData

    Public Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>
    ''' A file in Folder whose table People has the rows Id 1 to Count, LogId "L1".., Name "P1"...
    ''' </summary>
    Public Function PeopleFile(ByVal Folder As String, ByVal Count As Integer) As String
        Dim file As String = Path.Combine(Folder, "people.sdf")
        Dim connection As New SqlCeConnection("Data Source=" & file)
        connection.Open()
        Run(connection, "CREATE TABLE People (Id INTEGER PRIMARY KEY, LogId NVARCHAR(10), Name NVARCHAR(50))")
        For i As Integer = 1 To Count
            Run(connection, "INSERT INTO People (Id, LogId, Name) VALUES (" & i & ", 'L" & i & "', 'P" & i & "')")
        Next
        connection.Close()
        Return file
    End Function

    Public Sub Run(ByVal Connection As SqlCeConnection, ByVal Sql As String, Optional ByVal Transaction As SqlCeTransaction = Nothing)
        Dim command As New SqlCeCommand With {.Connection = Connection, .Transaction = Transaction, .CommandText = Sql}
        command.ExecuteNonQuery()
    End Sub

    Public Sub Run(ByVal Connection As SqlConnection, ByVal Sql As String, Optional ByVal Transaction As SqlTransaction = Nothing)
        Dim command As New SqlCommand With {.Connection = Connection, .Transaction = Transaction, .CommandText = Sql}
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Name and Age of Ann 30, Bob 40, Cy 40, with a Photo column of bytes.
    ''' </summary>
    Public Function AgeTable() As DataTable
        Dim t As New DataTable
        t.Columns.Add("Name")
        t.Columns.Add("Age")
        t.Columns.Add("Photo", GetType(Byte()))
        t.Rows.Add("Ann", "30", New Byte() {1, 2, 3, 4, 5})
        t.Rows.Add("Bob", "40")
        t.Rows.Add("Cy", "40")
        Return t
    End Function

    ''' <summary>
    ''' An empty table with the columns SSLog.PerformLog fills.
    ''' </summary>
    Public Function LogTable() As DataTable
        Dim t As New DataTable
        t.Columns.Add("LogId", GetType(Guid))
        t.Columns.Add("TableName")
        t.Columns.Add("LogType")
        t.Columns.Add("UsernameUpdated")
        t.Columns.Add("DateUpdated", GetType(Date))
        t.Columns.Add("RowId")
        t.Columns.Add("LogEntry")
        Return t
    End Function

    Public Function Column(ByVal Table As DataTable, ByVal Name As String) As List(Of String)
        Dim values As New List(Of String)
        For Each row As DataRow In Table.Rows
            values.Add(row(Name).ToString())
        Next
        Return values
    End Function

End Module

''' <summary>
''' The SQL Server stand-in on a free loopback port with its data in a fresh temp folder, shared by
''' the tests of the collection "SQL Server" and stopped after them.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly Folder As String = NewFolder()
    Private ReadOnly Port As Integer
    Private ReadOnly Server As Diagnostics.Process

    Public Sub New()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServerStandIn.exe")
        Server = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", exe, Port, Folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' It prints its first line once it takes connections.
        Server.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' The connection string of a new database whose table People has the rows Id 1 to Count,
    ''' LogId "L1".., Name "P1"...
    ''' </summary>
    Public Function People(ByVal Count As Integer) As String
        Dim connectionString As String = String.Format("Data Source=127.0.0.1,{0};Initial Catalog=db{1};User ID=sa;Password=x", Port, Path.GetRandomFileName().Replace(".", ""))
        Dim connection As New SqlConnection(connectionString)
        connection.Open()
        Run(connection, "CREATE TABLE People (Id INTEGER PRIMARY KEY, LogId NVARCHAR(10), Name NVARCHAR(50))")
        For i As Integer = 1 To Count
            Run(connection, "INSERT INTO People (Id, LogId, Name) VALUES (" & i & ", 'L" & i & "', 'P" & i & "')")
        Next
        connection.Close()
        Return connectionString
    End Function

End Class

<CollectionDefinition("SQL Server")>
Public Class SqlServerCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
