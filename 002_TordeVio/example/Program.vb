''' <summary>
''' Runs the jobs T1-T12 of TordeVio on data it makes in a temp folder, and prints what came back.
''' T1, T2 and the SSData half of T4 run on the SQL Server stand-in, which Main starts and stops.
''' </summary>
Module Program

    ''' <summary>
    ''' All files the jobs make go into this one random temp folder, which Main deletes at the end.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "TordeVio.Example." & Path.GetRandomFileName())).FullName
    ''' <summary>
    ''' These are fixed 16-byte key and 8-byte IV values, passed unchanged to every encrypt and
    ''' matching decrypt in T7, so each round trip uses the same pair.
    ''' </summary>
    Private ReadOnly Key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16}
    Private ReadOnly IV() As Byte = {8, 7, 6, 5, 4, 3, 2, 1}
    ' The setting SqlServer (App.config) with the port of the stand-in filled in.
    Private Server As String

    Sub Main()
        Dim standIn As Process = StartStandIn()
        Try
            ServerPeople(25)
            T1()
            T2()
            Dim people As String = PeopleFile(25)
            T3(people)
            T4(people)
            T5()
            T6()
            T7()
            T8()
            T9(people)
            T10()
            T11()
            T12()
        Finally
            standIn.Kill()
            standIn.WaitForExit()
        End Try
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' Starts the SQL Server stand-in on a free loopback port with its data in Folder, and sets Server.
    ''' </summary>
    Function StartStandIn() As Process
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServerStandIn.exe")
        ' The port and the data folder are passed as arguments, and the quotes keep paths with
        ' spaces whole. Output is redirected so its ready line can be read below.
        Dim standIn As Process = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}""", exe, port, Folder)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' It prints its first line once it takes connections.
        Console.WriteLine(standIn.StandardOutput.ReadLine())
        Server = String.Format(ConfigurationManager.AppSettings("SqlServer"), port)
        Return standIn
    End Function

    ''' <summary>
    ''' The table People in the stand-in's database, made through SqlClient: Id 1 to Count, LogId "L1".. and Name "P1"...
    ''' </summary>
    Sub ServerPeople(ByVal Count As Integer)
        Dim connection As New SqlConnection(Server)
        connection.Open()
        ' For example, i = 3 inserts (3, 'L3', 'P3'). The values are built from the loop counter
        ' only, so no quoting is needed.
        Run(connection, "CREATE TABLE People (Id INTEGER PRIMARY KEY, LogId NVARCHAR(10), Name NVARCHAR(50))")
        For i As Integer = 1 To Count
            Run(connection, "INSERT INTO People (Id, LogId, Name) VALUES (" & i & ", 'L" & i & "', 'P" & i & "')")
        Next
        connection.Close()
    End Sub

    ''' <summary>
    ''' This SqlClient overload serves ServerPeople; a matching SqlCe overload below serves
    ''' PeopleFile.
    ''' </summary>
    Sub Run(ByVal Connection As SqlConnection, ByVal Sql As String)
        Dim command As New SqlCommand With {.Connection = Connection, .CommandText = Sql}
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' A SQL Compact file whose table People has Id 1 to Count, LogId "L1".. and Name "P1"...
    ''' </summary>
    Function PeopleFile(ByVal Count As Integer) As String
        ' The compact database lives in Folder, so it disappears with the folder when Main ends.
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

    Sub Run(ByVal Connection As SqlCeConnection, ByVal Sql As String)
        Dim command As New SqlCeCommand With {.Connection = Connection, .CommandText = Sql}
        command.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Name and Age of Ann 30, Bob 40, Cy 40, with Ann's photo bytes.
    ''' </summary>
    Function Ages() As DataTable
        ' Age is a string column, so FindSingle and FindMultiple in T8 search for "40" as text.
        ' Bob and Cy get no Photo and leave it DBNull.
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
    ''' This joins the Name column of every row with single spaces, for example "Ann Bob Cy".
    ''' </summary>
    Function Names(ByVal Table As DataTable) As String
        Dim list As New List(Of String)
        For Each row As DataRow In Table.Rows
            list.Add(row("Name").ToString())
        Next
        Return String.Join(" ", list)
    End Function

    Sub T1()
        Console.WriteLine("T1 SSData paged reads from SQL Server")
        ' Sorting by Id makes the paged reads come in a fixed order over the 25 server rows.
        Dim data As New SSData With {.ConnectionString = Server, .SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"}
        data.FetchLimit = New SSResultLimitValues With {.StartRow = 0, .RecordSize = 10, .SourceTable = "People"}
        Dim t As DataTable = data.GetData(New DataTable, True)
        Console.WriteLine("  GetData: {0} rows, {1}, Count {2}, EOF {3}", t.Rows.Count, Names(t), data.Count, data.EOF)
        ' The loop relies on FetchNext moving EOF to True once the last rows are read; each pass
        ' prints what the table then holds.
        Do Until data.EOF
            data.FetchNext(t)
            Console.WriteLine("  FetchNext: {0} rows, {1}, EOF {2}", t.Rows.Count, Names(t), data.EOF)
        Loop
        t = data.Requery(t)
        Console.WriteLine("  Requery: {0}", Names(t))
    End Sub

    Sub T2()
        Console.WriteLine("T2 SSData transactions")
        Dim data As New SSData With {.ConnectionString = Server, .SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"}
        ' The handler reads the original Id, so it still names the row whose Name was changed.
        AddHandler data.BeforeUpdate, Sub(sender As Object, e As SqlRowUpdatingEventArgs) Console.WriteLine("  BeforeUpdate: {0} of Id {1}", e.StatementType, e.Row("Id", DataRowVersion.Original))
        AddHandler data.AfterUpdate, Sub(sender As Object, e As SqlRowUpdatedEventArgs) Console.WriteLine("  AfterUpdate: {0} row", e.RecordsAffected)
        Dim t As DataTable = data.GetData(New DataTable)
        t.Rows(0)("Name") = "RolledBack"
        ' The first update is rolled back and the second committed, so the read-back should show
        ' Id 1 unchanged and Id 2 as Committed.
        data.BeginTransaction()
        data.Update(t)
        data.EndTransaction(False)
        Console.WriteLine("  Update, EndTransaction(False) after setting Id 1 to RolledBack: errors {0}", data.Errors.HasErrors)
        t = data.GetData(New DataTable)
        t.Rows(1)("Name") = "Committed"
        data.BeginTransaction()
        data.Update(t)
        data.EndTransaction(True)
        Console.WriteLine("  Update, EndTransaction(True) after setting Id 2 to Committed: errors {0}", data.Errors.HasErrors)
        t = data.GetData(New DataTable)
        Console.WriteLine("  read back: {0} rows, Id 1 {1}, Id 2 {2}, Id 3 {3}", t.Rows.Count, t.Rows(0)("Name"), t.Rows(1)("Name"), t.Rows(2)("Name"))

        Dim connection As New SqlConnection(Server)
        connection.Open()
        ' Here the transaction belongs to the caller, who hands it to SSData through Transaction
        ' before SetTransaction and later rolls it back itself.
        Dim transaction As SqlTransaction = connection.BeginTransaction()
        data.Transaction = transaction
        data.SetTransaction(connection)
        ' Rows(24) is the 25th and last row of the table read back above, in Id order.
        t.Rows(24).Delete()
        data.Update(t)
        ' The count is read inside the open transaction, before the rollback, and again below
        ' after ReleaseTransaction.
        Console.WriteLine("  SetTransaction, a delete not yet rolled back: {0} rows, errors {1}", data.GetData(New DataTable).Rows.Count, data.Errors.HasErrors)
        transaction.Rollback()
        connection.Close()
        data.ReleaseTransaction()
        Console.WriteLine("  ReleaseTransaction after roll back: {0} rows, errors {1}", data.GetData(New DataTable).Rows.Count, data.Errors.HasErrors)
    End Sub

    Sub T3(ByVal People As String)
        Console.WriteLine("T3 SSDataCompact reads and transactions")
        Dim data As New SSDataCompact(People)
        data.SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"
        data.FetchLimit = New SSResultLimitValues With {.StartRow = 0, .RecordSize = 10, .SourceTable = "People"}
        Dim t As DataTable = data.GetData(New DataTable, True)
        Console.WriteLine("  GetData: {0} rows from {1}, Count {2}, EOF {3}", t.Rows.Count, t.Rows(0)("Name"), data.Count, data.EOF)
        Do Until data.EOF
            data.FetchNext(t)
            Console.WriteLine("  FetchNext: {0} rows from {1}, EOF {2}", t.Rows.Count, t.Rows(0)("Name"), data.EOF)
        Loop
        t = data.Requery(t)
        Console.WriteLine("  Requery: {0}", Names(t))

        AddHandler data.BeforeUpdate, Sub(sender As Object, e As SqlCeRowUpdatingEventArgs) Console.WriteLine("  BeforeUpdate: {0} of Id {1}", e.StatementType, e.Row("Id", DataRowVersion.Original))
        t = data.GetData(New DataTable)
        t.Rows(0)("Name") = "RolledBack"
        data.BeginTransaction()
        data.Update(t)
        data.EndTransaction(False)
        t = data.GetData(New DataTable)
        t.Rows(1)("Name") = "Committed"
        data.BeginTransaction()
        data.Update(t)
        data.EndTransaction(True)
        t = data.GetData(New DataTable)
        Console.WriteLine("  Update, EndTransaction roll back, commit: {0} {1}", t.Rows(0)("Name"), t.Rows(1)("Name"))

        ' This connection is opened from the SSDataCompact's own connection string, so the
        ' external transaction covers the same file.
        Dim connection As New SqlCeConnection(data.ConnectionString)
        connection.Open()
        Dim transaction As SqlCeTransaction = connection.BeginTransaction()
        data.Transaction = transaction
        data.SetTransaction(connection)
        t.Rows(24).Delete()
        data.Update(t)
        Console.WriteLine("  SetTransaction, a delete not yet rolled back: {0} rows", data.GetData(New DataTable).Rows.Count)
        transaction.Rollback()
        connection.Close()
        data.ReleaseTransaction()
        Console.WriteLine("  ReleaseTransaction after roll back: {0} rows, errors {1}", data.GetData(New DataTable).Rows.Count, data.Errors.HasErrors)
    End Sub

    Sub T4(ByVal People As String)
        Console.WriteLine("T4 SSPageNavigator over SSDataCompact (links First Previous Next Last)")
        ' The variable is typed Object, so the one show lambda and the same navigator calls work
        ' late bound on SSDataCompact here and on SSData below.
        Dim data As Object = New SSDataCompact(People)
        data.SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"
        data.FetchLimit = New SSResultLimitValues With {.RecordSize = 10, .SourceTable = "People"}
        Dim navigator As New SSPageNavigator
        Dim show As Action(Of String, DataTable) =
            Sub(name As String, t As DataTable)
                ' The navigation is reset from the returned page before each print, so the four
                ' link values describe the page just shown.
                navigator.SetReportNavigation(t, data)
                Console.WriteLine("  {0}: {1} rows from {2}, links {3} {4} {5} {6}", name, t.Rows.Count, t.Rows(0)("Name"),
                                  navigator.First_Page_Link, navigator.Previous_Page_Link, navigator.Next_Page_Link, navigator.Last_Page_Link)
            End Sub
        show("FirstPage", navigator.FirstPage(data))
        show("NextPage", navigator.NextPage(data))
        show("LastPage", navigator.LastPage(data))
        ' This calls NextPage again right after LastPage, to show what the navigator returns and
        ' links at the end.
        show("NextPage past the end", navigator.NextPage(data))
        show("PreviousPage", navigator.PreviousPage(data))
        ' The SSData half: the same pages from the People table on the SQL Server stand-in.
        Console.WriteLine("T4 SSPageNavigator over SSData (links First Previous Next Last)")
        data = New SSData With {.ConnectionString = Server, .SelectCommand = "SELECT Id, Name FROM People ORDER BY Id"}
        data.FetchLimit = New SSResultLimitValues With {.RecordSize = 10, .SourceTable = "People"}
        show("FirstPage", navigator.FirstPage(data))
        show("NextPage", navigator.NextPage(data))
        show("LastPage", navigator.LastPage(data))
        show("NextPage past the end", navigator.NextPage(data))
        show("PreviousPage", navigator.PreviousPage(data))
    End Sub

    ' SSData and SSDataCompact have the same members for T5 to T8, so each is called on both.

    Sub T5()
        Console.WriteLine("T5 DataTable to XML file and back")
        ' These objects have no connection, because T5 uses only their XML file members.
        For Each data As Object In New Object() {New SSData, New SSDataCompact}
            Dim file As String = Path.Combine(Folder, data.GetType().Name & ".xml")
            data.WriteTableToXMLFile(file, Ages(), "Person")
            ' Ages().Clone() gives an empty table with the same columns, including the Byte()
            ' Photo, so Length below works on Ann's photo.
            Dim back As DataTable = data.ReadTableFromXMLFile(Ages().Clone(), file, "Person")
            Console.WriteLine("  {0} file: {1}, Ann's photo {2} bytes", data.GetType().Name, Names(back), back.Rows(0)("Photo").Length)
            data.BeginWriteTableToXML(file, "Person")
            ' Two batches of three rows go through one open writer before EndWriteTableToXML
            ' closes it.
            data.WriteNext(Ages())
            data.WriteNext(Ages())
            data.EndWriteTableToXML()
            back = data.ReadTableFromXMLFile(Ages().Clone(), file, "Person")
            Console.WriteLine("  {0} streamed writer: {1}", data.GetType().Name, Names(back))
        Next
    End Sub

    Sub T6()
        Console.WriteLine("T6 BLOB file to DataRow and back")
        Dim photo As String = Path.Combine(Folder, "photo.bin")
        ' The file holds five bytes; the round trip prints them as BitConverter's dashed hex, for
        ' example "00-01-02-FE-FF".
        File.WriteAllBytes(photo, New Byte() {0, 1, 2, 254, 255})
        For Each data As Object In New Object() {New SSData, New SSDataCompact}
            ' The row is new and never added to a table; it only carries the Photo column between
            ' SaveBLOB and ReadBLOB.
            Dim row As DataRow = Ages().NewRow()
            Dim saved As SSErrors = data.SaveBLOB(row, "Photo", photo)
            Dim back As Stream = New FileStream(Path.Combine(Folder, "back.bin"), FileMode.Create)
            data.ReadBLOB(row, "Photo", back)
            back.Close()
            Console.WriteLine("  {0}: row holds {1} bytes (errors {2}), file back {3}", data.GetType().Name, row("Photo").Length, saved.HasErrors,
                              BitConverter.ToString(File.ReadAllBytes(Path.Combine(Folder, "back.bin"))))
        Next
    End Sub

    Sub T7()
        Console.WriteLine("T7 RC2 file encryption and decryption")
        Dim plain As String = Path.Combine(Folder, "plain.txt")
        Dim secret As String = Path.Combine(Folder, "secret.bin")
        Dim back As String = Path.Combine(Folder, "back.txt")
        File.WriteAllText(plain, "hello world")
        Dim code As New SSCode
        ' The argument order differs: EncryptFile takes input, output, IV and key, while
        ' DecryptFile takes input, key, output and IV.
        code.EncryptFile(plain, secret, IV, Key)
        Dim encrypted As Long = New FileInfo(secret).Length
        code.DecryptFile(secret, Key, back, IV)
        Console.WriteLine("  SSCode: {0} bytes, encrypted {1}, decrypted '{2}'", New FileInfo(plain).Length, encrypted, File.ReadAllText(back))
        ' Each class writes over the same secret and back files, so each line reports only its own
        ' round trip.
        For Each data As Object In New Object() {New SSData, New SSDataCompact}
            data.EncryptFile(plain, secret, IV, Key)
            encrypted = New FileInfo(secret).Length
            data.DecryptFile(secret, Key, back, IV)
            Console.WriteLine("  {0}: encrypted {1} bytes, decrypted '{2}'", data.GetType().Name, encrypted, File.ReadAllText(back))
        Next
    End Sub

    Sub T8()
        Console.WriteLine("T8 FindSingle and FindMultiple")
        Dim t As DataTable = Ages()
        For Each data As Object In New Object() {New SSData, New SSDataCompact}
            ' FindSingle searches Age for "40" and returns the Name of the first match;
            ' FindMultiple returns every matching row number.
            Dim first As SSFind = data.FindSingle(t, "Age", "Name", "40")
            Dim multiple As SSFind = data.FindMultiple(t, "Age", "40")
            Console.WriteLine("  {0}: first with Age 40 is {1} at row {2}; all at rows {3}", data.GetType().Name, first.ReturnValue, first.RowNumbers(0),
                              String.Join(" ", multiple.RowNumbers))
        Next
    End Sub

    Sub T9(ByVal People As String)
        Console.WriteLine("T9 SSLog audit rows")
        Dim log As New SSLog
        Dim logTable As New DataTable
        ' All log columns are plain strings; PerformLog fills them from the update arguments
        ' passed to it.
        For Each name As String In {"LogId", "TableName", "LogType", "UsernameUpdated", "DateUpdated", "RowId", "LogEntry"}
            logTable.Columns.Add(name)
        Next
        ' Each class hands its BeforeUpdate arguments to SSLog while Update writes a changed name back.
        Dim compact As New SSDataCompact(People) With {.SelectCommand = "SELECT * FROM People"}
        ' One SSLog and one logTable are shared by both handlers, so the rows from both classes
        ' add up in one table.
        AddHandler compact.BeforeUpdate, Sub(sender As Object, e As SqlCeRowUpdatingEventArgs) log.PerformLog(e.Row, e, "ann", "People", logTable)
        Dim t As DataTable = compact.GetData(New DataTable)
        t.Rows(2)("Name") = "Changed"
        compact.BeginTransaction()
        compact.Update(t)
        compact.EndTransaction(True)
        Dim data As New SSData With {.ConnectionString = Server, .SelectCommand = "SELECT * FROM People"}
        AddHandler data.BeforeUpdate, Sub(sender As Object, e As SqlRowUpdatingEventArgs) log.PerformLog(e.Row, e, "bob", "People", logTable)
        t = data.GetData(New DataTable)
        t.Rows(3)("Name") = "Changed too"
        data.BeginTransaction()
        data.Update(t)
        data.EndTransaction(True)
        For Each row As DataRow In logTable.Rows
            Console.WriteLine("  {0} {1} by {2} of row {3}: {4}", row("TableName"), row("LogType"), row("UsernameUpdated"), row("RowId"), row("LogEntry").ToString().Trim())
        Next
    End Sub

    Sub T10()
        Console.WriteLine("T10 SSFeedback (ShowMessage is a modal box and is not called here)")
        ' The progress bar runs from 0 to 10 in steps of 2, so two ShowProgress calls with no
        ' value are meant to move it by two steps.
        Dim feedback As New SSFeedback With {.ProgressSettings = New ProgressBarSettings With {.Min = 0, .Max = 10, .StepValue = 2}}
        Dim label As New Label
        Dim strip As New ToolStripStatusLabel
        Dim bar As New ProgressBar
        feedback.ShowStatus("Saving", label)
        feedback.ShowStatus("Saving", strip)
        Console.WriteLine("  status: {0} / {1}", label.Text, strip.Text)
        feedback.ClearStatus(label)
        Console.WriteLine("  cleared: {0}", label.Text)
        feedback.ShowProgress(bar)
        feedback.ShowProgress(bar)
        Console.WriteLine("  two steps: {0} of {1}", bar.Value, bar.Maximum)
        feedback.ShowProgress(bar, 7)
        Console.WriteLine("  set to 7: {0}, style {1}", bar.Value, bar.Style)
        feedback.ClearProgress(bar)
        Console.WriteLine("  cleared: {0}, visible {1}", bar.Value, bar.Visible)
    End Sub

    Sub T11()
        Console.WriteLine("T11 SSPanel")
        Dim panel As New SSPanel With {.StartColor = Color.Red, .EndColor = Color.Blue}
        ' The bitmap takes the panel's own size; reading pixel (99, 50) needs the panel to be at
        ' least 100 wide and 51 high.
        Dim picture As New Bitmap(panel.Width, panel.Height)
        panel.DrawToBitmap(picture, New Rectangle(0, 0, panel.Width, panel.Height))
        Console.WriteLine("  {0}x{1}, left edge {2}, right edge {3}", panel.Width, panel.Height, picture.GetPixel(0, 50), picture.GetPixel(99, 50))
    End Sub

    Sub T12()
        Console.WriteLine("T12 SSUID")
        ' This prints whatever GetMachineUniqueID returns on this machine, so the line differs
        ' from one machine to another.
        Console.WriteLine("  machine id {0}", New SSUID().GetMachineUniqueID())
    End Sub

End Module
