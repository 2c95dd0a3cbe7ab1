' Helpers for grade averages, audit stamping and data loading. Calc_GPA_Transcript walks a
' student's enrollment years and builds credit-weighted cumulative and term averages. It writes
' each year's average back to Student, then maps a cumulative average to a degree band in
' Prg_Degree. TimeStamp turns a row-updating event into an AuditTrail row and writes "user:time"
' into the changed row's Comment, which CheckInSession later reads back. Fill_Dataset and
' Filter_Table run lists of LabelPair queries against the database or an in-memory table, and the
' read-only properties expose the form's connection, path and session fields.
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Results come back in a GpaResult: MarginLeft is the term average, MarginTop the cumulative
    ''' average and PaperName the degree class. With GetClass True, no enrollments are read, MyCGPA
    ''' is classified directly and MarginLeft stays 0. Otherwise the averages are computed first,
    ''' and the degree lookup runs only when both StudentYear and Term are given.
    ''' </summary>
    Public Function Calc_GPA_Transcript(ByVal Student_ID As String, Optional ByVal GetClass As Boolean = False, Optional ByVal MyCGPA As Single = 0, Optional ByVal StudentYear As String = "", Optional ByVal Term As String = "") As GpaResult
        Dim ThisConnection As New SqlConnection(ConnectionSource)
        Dim StudentHandler As New SqlDataAdapter("SELECT StudentYear FROM Student", ThisConnection)
        Dim StudentYearHandler As SqlDataAdapter
        Dim MyDataset As New BackupDataSet(GetFilePath)
        Dim Degree As String
        Dim SumPoints As Single
        Dim SumCredits As Single
        Dim Gpa As Single
        Dim TermCourseLoad As Single
        Dim TermGpa As Single
        Dim PrgStudent As DataTable
        Dim TermSumPoints As Single
        Dim TermCredits As Integer
        Dim CheckGpaCredit As CreditSummary
        Dim DegreeHandler As SqlCommand
        Dim Gpa_Handler As SqlDataAdapter
        Dim GradeCount As Integer
        Dim EnrolMark As Single
        Dim GradePoint As Single
        Dim TempData As GpaResult

        ' The ascending order makes the earliest year row 0 of PrgStudent, which the credit
        ' adjustment below depends on.
        StudentYearHandler = New SqlDataAdapter("SELECT DISTINCT StudentYear FROM Enrollment WHERE StudentID=@StudentID ORDER BY StudentYear ASC", ThisConnection)
        StudentYearHandler.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)

        StudentHandler.Fill(MyDataset.Tables("Student"))
        PrgStudent = New DataTable
        StudentYearHandler.Fill(PrgStudent) 'Returns only years student has been in attendance
        Degree = "Good Standing"
        If (GetClass = False) Then
            For Each ThisYear As DataRow In PrgStudent.Rows
                ' The same adapter is reused with new text for each year; it keeps only
                ' enrollments whose Status is NULL or empty, ordered by term.
                StudentYearHandler.SelectCommand.CommandText = "SELECT Course.CreditUnits, Enrollment.CourseID, Enrollment.StudentYear, Enrollment.Term, Enrollment.Mark, Enrollment.Status FROM Enrollment" + _
                                                               " INNER JOIN Course ON Enrollment.CourseID=Course.CourseID WHERE ((Enrollment.StudentID=@StudentID)AND(Enrollment.StudentYear=@StudentYear)AND" + _
                                                               "(Enrollment.Status IS NULL))OR((Enrollment.StudentID=@StudentID)AND(Enrollment.StudentYear=@StudentYear)AND(Enrollment.Status='')) ORDER BY Enrollment.Term ASC"
                ' AddWithValue appends, so clearing first keeps @StudentID from being declared
                ' twice once @StudentYear is added.
                StudentYearHandler.SelectCommand.Parameters.Clear()
                StudentYearHandler.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
                StudentYearHandler.SelectCommand.Parameters.AddWithValue("@StudentYear", ThisYear("StudentYear"))

                ' Without clearing, the rows of earlier years would be graded again on each pass.
                MyDataset.Tables("Enrollment").Clear()
                StudentYearHandler.Fill(MyDataset.Tables("Enrollment"))
                ' Only the term totals reset per year; SumPoints and SumCredits carry on, so Gpa
                ' after each year is cumulative up to that year.
                TermSumPoints = 0 : TermCredits = 0

                For GradeCount = 0 To MyDataset.Tables("Enrollment").Rows.Count - 1
                    Try
                        ' Rows with an empty mark are skipped, and any conversion or lookup
                        ' failure on a row is swallowed, so that row adds nothing.
                        If (MyDataset.Tables("Enrollment").Rows(GradeCount)("Mark") <> String.Empty) Then
                            EnrolMark = MyDataset.Tables("Enrollment").Rows(GradeCount)("Mark")
                            ' CInt rounds half to even, so a mark of 68.5 is graded as 68 and 69.5
                            ' as 70.
                            GradePoint = Calc_Grade(CInt(EnrolMark)).Rate
                            TermCourseLoad = MyDataset.cx("Student", "CourseID", "Course", MyDataset.Tables("Enrollment").Rows(GradeCount)("CourseID")).Label

                            'Running Total of Session and CGPA Here'
                            SumPoints = SumPoints + (GradePoint * TermCourseLoad) '5x3
                            SumCredits = SumCredits + TermCourseLoad '3
                            'Running Total of Semester GPA Here'
                            If (StudentYear <> String.Empty) Then
                                ' With a target year, only rows of that year and term feed the
                                ' term totals. In other years TermCredits stays 0, so TermGpa
                                ' keeps the target term's value to the end of the loop.
                                If (MyDataset.Tables("Enrollment").Rows(GradeCount)("StudentYear") = StudentYear And MyDataset.Tables("Enrollment").Rows(GradeCount)("Term") = Term) Then
                                    TermSumPoints = TermSumPoints + (GradePoint * TermCourseLoad) '5x3
                                    ' TermCredits is an Integer, so each addition rounds the units
                                    ' to a whole number, while SumCredits keeps any fraction.
                                    TermCredits = TermCredits + TermCourseLoad '3
                                End If
                            Else
                                ' With no target year, the term totals cover the whole year, so
                                ' TermGpa becomes that year's average.
                                TermSumPoints = TermSumPoints + (GradePoint * TermCourseLoad) '5x3
                                TermCredits = TermCredits + TermCourseLoad '3
                            End If
                        End If
                    Catch Ex As Exception

                    End Try

                Next

                ' The reference test is true only on the first, earliest year. Credits from
                ' GetCredits are therefore added once: Used counts as credits and Earned as
                ' points.
                If (ThisYear Is PrgStudent.Rows(0)) Then
                    CheckGpaCredit = GetCredits(Student_ID)
                    SumCredits = SumCredits + CheckGpaCredit.Used
                    SumPoints = SumPoints + CheckGpaCredit.Earned
                End If

                ' With no credits yet, the division is skipped and the previous average (0 at
                ' first) is kept.
                If (SumCredits > 0) Then Gpa = (SumPoints / SumCredits)
                If (TermCredits > 0) Then TermGpa = (TermSumPoints / TermCredits)
                ' Example: 23 points over 6 credits is 3.8333, stored as 3.83.
                Gpa = Math.Round(Gpa, 2)
                TermGpa = Math.Round(TermGpa, 2)
                ' With neither filter set, the year's own average (TermGpa, not the running Gpa)
                ' is written to that year's Student row in its CGPA column.
                If (StudentYear = String.Empty And Term = String.Empty) Then
                    DegreeHandler = New SqlCommand("UPDATE Student SET " + "CGPA=@TermGpa" + _
                                                   " WHERE StudentID=@StudentID AND StudentYear=@StudentYear", ThisConnection)
                    DegreeHandler.Parameters.AddWithValue("@TermGpa", CDec(TermGpa))
                    DegreeHandler.Parameters.AddWithValue("@StudentID", Student_ID)
                    DegreeHandler.Parameters.AddWithValue("@StudentYear", ThisYear("StudentYear"))
                    ' A failed update is ignored; the connection is closed on both paths so the
                    ' next year's update can reopen it.
                    Try
                        ThisConnection.Open()
                        DegreeHandler.ExecuteNonQuery()
                        ThisConnection.Close()
                    Catch Ex As Exception
                        ThisConnection.Close()
                    End Try
                End If
                'Update For TermGPA into SChemes
            Next

            ' Both values must be non-empty to go on to classification; if either one is empty,
            ' only the cumulative average is returned.
            If (StudentYear <> String.Empty And Term <> String.Empty) Then
                MyCGPA = Gpa
            Else
                TempData.MarginTop = Gpa
                TempData.PaperName = String.Empty
                TempData.MarginLeft = 0
                Return TempData
            End If
        End If
        Gpa = MyCGPA
        ' Bands match inclusively at both ends. Because of the descending order, the highest
        ' DegreeID wins when bands overlap.
        Gpa_Handler = New SqlDataAdapter("SELECT COUNT(Prg_Degree.DegreeID), Prg_Degree.DegreeID, Prg_Degree.Degree FROM Prg_Degree WHERE (Prg_Degree.CGPA_Start<=@Gpa" + _
                                         ")AND(Prg_Degree.CGPA_End>=@Gpa) GROUP BY Prg_Degree.DegreeID, Prg_Degree.Degree ORDER BY Prg_Degree.DegreeID DESC", ThisConnection)
        Gpa_Handler.SelectCommand.Parameters.AddWithValue("@Gpa", CDec(Gpa))
        Gpa_Handler.Fill(MyDataset.Tables("DegreeResult"))
        GradeCount = MyDataset.Tables("DegreeResult").Rows.Count
        If (GradeCount > 0) Then
            ' The dataset is created fresh on each call, so DegreeResult holds only this lookup's
            ' rows.
            Degree = MyDataset.Tables("DegreeResult").Rows(0)("Degree")
        Else
            ' If no band covers the average, the student is given the default class.
            Degree = ("Good Standing")
        End If

        'Class Settings
        TempData.MarginLeft = TermGpa
        TempData.MarginTop = Gpa
        TempData.PaperName = Degree
        Return TempData

    End Function

    ''' <summary>
    ''' Reads the Comment of the row at the binding's current position, expected as "user:time" as
    ''' written by TimeStamp. It splits at the first colon and returns True only when the time part
    ''' is later than this session's login and the user part matches the current user. A missing
    ''' colon, a null comment, a bad position or an unparsable date all give False.
    ''' </summary>
    Public Function CheckInSession(ByVal Binding As BindingSource, ByVal Mydataset As BackupDataSet, ByVal TableName As String) As Boolean
        Dim CharPos As Integer = 0
        Try
            For CharPos = 1 To Len(Mydataset.Tables(TableName).Rows(Binding.Position)("Comment"))
                If (Mid(Mydataset.Tables(TableName).Rows(Binding.Position)("Comment"), CharPos, 1) = ":") Then
                    ' Both times are compared as dates, not as text.
                    If (CDate(Strings.Right(Mydataset.Tables(TableName).Rows(Binding.Position)("Comment"), Len(Mydataset.Tables(TableName).Rows(Binding.Position)("Comment")) - CharPos)) > CDate(GetLogInTime) And Strings.Left(Mydataset.Tables(TableName).Rows(Binding.Position)("Comment"), (CharPos - 1)) = GetCurrentUserName) Then
                        Return True
                    End If
                    ' Only the first colon is considered; the colons inside the time part are
                    ' never reached.
                    Return False
                End If
            Next
            Return False
        Catch Ex As Exception
            Return False
        End Try

    End Function


    Public Property MainMenuState() As Boolean
        Get
            Return _hasChanges
        End Get
        Set(ByVal Value As Boolean)
            _hasChanges = Value
        End Set
    End Property
    ''' <summary>
    ''' This value is returned as text, and CheckInSession converts it with CDate, so it must be in
    ''' a format the current culture can parse.
    ''' </summary>
    ReadOnly Property GetLogInTime() As String
        Get
            Return _lastLoginTime
        End Get
    End Property
    ''' <summary>
    ''' Handles a row-updating event. It loads AuditTrail so the command builder can work from its
    ''' schema, writes one line per column into a new audit row, and saves that row. Along the way
    ''' it stamps Row's Comment with "user:time" at most once, which is the text CheckInSession
    ''' parses.
    ''' </summary>
    Public Sub TimeStamp(ByVal TableName As String, ByRef Row As DataRow, ByVal Data As System.Data.SqlClient.SqlRowUpdatingEventArgs)
        'Load up the datatable
        Dim MyConnection As New SqlConnection(ConnectionSource)
        ' AuditID is selected so the command builder has a key column to build commands from.
        Dim MyAdapter As New SqlDataAdapter("Select AuditID, UserName, ActivityTime, Comment, DbTable, ActionID FROM AuditTrail", MyConnection)
        Dim TrailViewer As New BackupDataSet(GetFilePath)

        '2. Create a New DataRow and Fill it with Required Information
        Dim MyRow As DataRow = TrailViewer.Tables("AuditTrail").NewRow
        Dim MyComments As StringBuilder = New StringBuilder
        Dim CommandBuilder = New SqlClient.SqlCommandBuilder(MyAdapter)
        Dim ChangedRow As DataRow = Data.Row
        Dim MyColumns As Integer = 0
        Dim Timedatestamp As Boolean = False

        'Prepare Timestamping here
        MyAdapter.Fill(TrailViewer.Tables("AuditTrail"))
        MyRow("DbTable") = Data.TableMapping.DataSetTable.ToString
        ' The StatementType enum value is stored as ActionID, so inserts, updates and deletes can
        ' be told apart.
        MyRow("ActionID") = Data.StatementType
        MyRow("UserName") = GetCurrentUserName 'Current Session LoginName of CurrentUser

        'FindOUt The Columns of the Changed Table
        MyColumns = Data.Row.Table.Columns.Count
        'Try To fill the Table here from the Viewer Object
        Try
            Dim ChangedAT As Boolean = False
            Try
                ' Only Student and Enrollment rows get a header line. Reading StudentID from a
                ' deleted row throws, so on deletes the header is skipped silently.
                If (Data.TableMapping.DataSetTable.ToString = "Student" Or Data.TableMapping.DataSetTable.ToString = "Enrollment") Then
                    MyComments.Append(ChangedRow("StudentID") & " Records Changed:")
                    MyComments.Append(Environment.NewLine)
                End If
            Catch Ex As Exception

            End Try
            For iColumn As Integer = 0 To MyColumns - 1

                ' There are three cases. A row with an original version that is not being deleted
                ' is an update; a delete logs original values; any other row (a new row with no
                ' original) is an insert.
                If (ChangedRow.HasVersion(DataRowVersion.Original) And Data.StatementType <> StatementType.Delete) Then
                    ' Values are compared as text, so a column whose old and new values print the
                    ' same is not logged.
                    If (ChangedRow.Item(iColumn, DataRowVersion.Original).ToString <> ChangedRow.Item(iColumn, DataRowVersion.Current).ToString) Then

                        If Timedatestamp = False Then
                            Try
                                Row("Comment") = GetCurrentUserName & ":" & Now 'Only Insert It once
                                Timedatestamp = True
                            Catch Ex As Exception

                            End Try
                        End If

                        ' For the StudentID, CardholderID and StaffID key columns, only the fact
                        ' of a change is logged, without the values.
                        If ChangedRow.Table.Columns(iColumn).Caption = "StudentID" Then
                            MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Key Field Changed")
                            MyComments.Append(Environment.NewLine)
                            ChangedAT = True
                        ElseIf ChangedRow.Table.Columns(iColumn).Caption = "CardholderID" Then
                            MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Key Field Changed")
                            MyComments.Append(Environment.NewLine)
                            ChangedAT = True
                        ElseIf ChangedRow.Table.Columns(iColumn).Caption = "StaffID" Then
                            MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Key Field Changed")
                            MyComments.Append(Environment.NewLine)
                            ChangedAT = True
                        Else
                            MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Field Changed from " & ChangedRow.Item(iColumn, DataRowVersion.Original) & " To: " & ChangedRow.Item(iColumn, DataRowVersion.Current) & ";")
                            MyComments.Append(Environment.NewLine)
                            ChangedAT = True
                        End If

                    End If

                ElseIf Data.StatementType = StatementType.Delete Then
                    If ChangedRow.Table.Columns(iColumn).Caption = "StudentID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Deleted")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    ElseIf ChangedRow.Table.Columns(iColumn).Caption = "CardholderID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Deleted")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    ElseIf ChangedRow.Table.Columns(iColumn).Caption = "StaffID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Deleted")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    Else
                        ' A deleted row only has its original version, so that is the value
                        ' written.
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Field Value " & ChangedRow.Item(iColumn, DataRowVersion.Original) & " Deleted")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    End If
                Else
                    ' On insert, every column is logged with its new value, and the stamp is
                    ' written once.
                    If Timedatestamp = False Then
                        Try
                            Row("Comment") = GetCurrentUserName & ":" & Now 'Only Insert It once
                            Timedatestamp = True
                        Catch Ex As Exception

                        End Try

                    End If

                    If ChangedRow.Table.Columns(iColumn).Caption = "StudentID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Added")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    ElseIf ChangedRow.Table.Columns(iColumn).Caption = "CardholderID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Added")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    ElseIf ChangedRow.Table.Columns(iColumn).Caption = "StaffID" Then
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Record Added")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    Else
                        MyComments.Append(ChangedRow.Table.Columns(iColumn).Caption + " Field Value " & ChangedRow.Item(iColumn, DataRowVersion.Current) & ";")
                        MyComments.Append(Environment.NewLine)
                        ChangedAT = True
                    End If

                End If

            Next

            ' If no column produced a line, no audit row is added or saved.
            If ChangedAT = False Then
                Exit Sub 'No Updates to stamp Occured
            End If

            ' The text is cut to its first 1000 characters.
            MyRow("Comment") = Microsoft.VisualBasic.Left(MyComments.ToString, 1000)

            MyAdapter.UpdateCommand = CommandBuilder.GetUpdateCommand() 'Add an Update Command
        Catch Ex As Exception

        End Try
        ' Failures while saving the audit row are caught and dropped, so they never stop the
        ' update that raised the event.
        Try
            TrailViewer.Tables("AuditTrail").Rows.Add(MyRow) 'Add the Row to Table
            MyAdapter.Update(TrailViewer.Tables("AuditTrail"))
        Catch improve As Exception
            Dim MyErrMsg As Exception = improve

        End Try
    End Sub
    ''' <summary>
    ''' This value serves as the user name both in the audit text and in the session check.
    ''' </summary>
    ReadOnly Property GetCurrentUserName()
        Get
            Return _currentKey
        End Get
    End Property
    ReadOnly Property GetPermissions()
        Get
            Return _permissions
        End Get
    End Property
    Public Sub InsertIntoBind(ByRef MyRow As DataRowView, ByVal MyColumn As String, ByVal Value As String)
        MyRow(MyColumn) = Value

    End Sub
    ReadOnly Property ConnectionSource()
        Get
            Return _connectionString
        End Get

    End Property
    ReadOnly Property GetFilePath()
        Get
            Return _backupFilePath
        End Get
    End Property
    ReadOnly Property GetFormMode()

        Get
            Return _configValue
        End Get
    End Property

    ''' <summary>
    ''' Items.Clear throws while a DataSource is bound, so the handler unbinds the list and clears
    ''' it again. FindStringExact ignores case, so values differing only in case are added once, and
    ''' Sorted then orders the list.
    ''' </summary>
    Public Sub Fill_Combo(ByRef MyCombo As ComboBox, ByVal MyList As List(Of String)) 'Gets Rid of DuplicateStudents'IDs
        Try
            MyCombo.Items.Clear()
        Catch Ex As Exception
            MyCombo.DataSource = Nothing
            MyCombo.DisplayMember = String.Empty
            MyCombo.Items.Clear()
        End Try

        For Each Example As String In MyList
            If (MyCombo.FindStringExact(Example.ToString) = -1) Then
                MyCombo.Items.Add(Example.ToString)
            End If

        Next
        MyCombo.Sorted = True
    End Sub

    ''' <summary>
    ''' Each pair's Caption is the SQL text and its Value is the target table name. Parameters, when
    ''' given, hold the values that the SQL text names.
    ''' </summary>
    Public Function Fill_Dataset(ByVal Query() As LabelPair, Optional ByVal SourceData As BackupDataSet = Nothing, Optional ByVal Parameters() As SqlParameter = Nothing) As BackupDataSet
        Dim SqlCon As New SqlConnection(ConnectionSource)
        Dim Sqladap As New SqlDataAdapter(String.Empty, SqlCon)
        Dim MyViewer As New BackupDataSet(GetFilePath)
        Dim DataList As LabelPair


        ' SourceData is reused only if one of its tables has rows. When it is Nothing, the loop
        ' throws and the fresh dataset is kept.
        Try
            For Each ThisTable As DataTable In SourceData.Tables
                If ThisTable.Rows.Count > 0 Then
                    MyViewer = SourceData
                    Exit For
                End If

            Next
        Catch Ex As Exception

        End Try

        Try
            ' The same parameters are attached once and shared by every query in the list.
            If Parameters IsNot Nothing Then Sqladap.SelectCommand.Parameters.AddRange(Parameters)
            For Each DataList In Query
                Sqladap.SelectCommand.CommandText = DataList.Caption
                ' Fill adds to whatever rows the target table already holds; it is not cleared
                ' first.
                Sqladap.Fill(MyViewer.Tables(DataList.Value))
            Next

        Catch
            ' On failure, the dataset is returned holding the results of the queries that ran
            ' before it.
            Return MyViewer

        End Try

        Return MyViewer

    End Function
    ''' <summary>
    ''' Each Caption is used as a DataTable.Select filter on SourceTable, with no database round
    ''' trip. The matches are joined in query order, so a row matching two filters appears twice.
    ''' Nothing is returned for an empty or null table.
    ''' </summary>
    Public Function Filter_Table(ByVal Query() As LabelPair, ByVal SourceTable As DataTable) As DataRow()
        Dim SqlCon As New SqlConnection(ConnectionSource)
        Dim Sqladap As New SqlDataAdapter(String.Empty, SqlCon)
        Dim QueryList As LabelPair
        Dim ViewerList() As DataRow = Nothing
        Dim RowList() As DataRow = Nothing
        Dim QueryString As String = String.Empty

        Try
            If (SourceTable.Rows.Count = 0) Then Return ViewerList

        Catch Ex As Exception
            Return ViewerList
        End Try
        Try
            For Each QueryList In Query 'Table
                QueryString = QueryList.Caption
                RowList = SourceTable.Select(QueryString)
                Try
                    ' On the first pass ViewerList is Nothing, so Length throws and the catch
                    ' takes RowList as it is. Example: filters returning 2 and then 3 rows give
                    ' OldLength 2, an upper bound of 4 and a copy starting at index 2.
                    Dim OldLength As Integer = ViewerList.Length
                    ReDim Preserve ViewerList(OldLength + RowList.Length - 1)
                    RowList.CopyTo(ViewerList, OldLength)
                Catch Ex As Exception
                    ViewerList = RowList
                End Try

            Next
        Catch Ex As Exception
            ' A bad filter expression ends the loop, and the rows gathered so far are returned.
            Return ViewerList
        End Try
        Return ViewerList
    End Function
    ReadOnly Property GetDBFilePath()
        Get
            Return _databasePath
        End Get

    End Property
    Public Sub InsertIntoBindingsource(ByRef MyRow As DataRowView, ByVal MyColumn As String, ByVal Value As String)
        MyRow(MyColumn) = Value

    End Sub
    ''' <summary>
    ''' The builder derives the insert, delete and update commands from the adapter's SelectCommand.
    ''' The select must therefore return a key column, and generating the commands needs the
    ''' connection to be usable.
    ''' </summary>
    Public Sub GetAdaptorCommands(ByRef MyAdapter As SqlDataAdapter)
        Dim Commands As New SqlCommandBuilder(MyAdapter)

        With MyAdapter
            .InsertCommand = Commands.GetInsertCommand
            .DeleteCommand = Commands.GetDeleteCommand
            .UpdateCommand = Commands.GetUpdateCommand
        End With
    End Sub

    Public Sub SetStatusMessage(ByVal MyMessage As String)
        ' Refresh repaints straight away, so the message shows even while long work keeps the UI
        ' thread busy.
        Me.StatusLabel.Text = MyMessage
        Me.Refresh()


    End Sub
    Public Sub ClearStatusMessage()
        Me.StatusLabel.Text = String.Empty
        Me.Refresh()
    End Sub
End Class
