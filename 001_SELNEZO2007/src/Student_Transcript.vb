''' <summary>
''' Builds a student transcript report from the database and shows it in this form's viewer, while
''' switching the main window's print and line-break menu items on and off as the form gains and
''' loses focus. On load it reads Server_Profile settings by row position and fetches
''' Student_Details rows in one of three ways: for the single StudentID, for every student in the
''' child units of the root unit, or for each ID in StudentIDs. Each row gets its GPA and progress
''' symbol from two chained calls to Main.Calc_GPA_Transcript and is then imported into the
''' Transcript dataset, which also receives grade rows under Student_GPA_Target_Selection. That
''' dataset becomes the data source of a ReportLayout. StudentID and StudentIDs must be set before
''' the form loads, because only the Load handler reads them.
''' </summary>
Public Class Student_Transcript
    ''' <summary>
    ''' Dataset bound to the report; in the list branch it is replaced by what Fill_Dataset returns
    ''' for the grade queries before student rows are imported into it.
    ''' </summary>
    Dim Transcript As BackupDataSet = New BackupDataSet(CStr(Main.GetFilePath))
    Dim _StudentID As String = String.Empty
    ''' <summary>
    ''' When this list is non-empty it decides the students, and StudentID no longer selects rows.
    ''' </summary>
    Dim _StudentIDs As List(Of String) = New List(Of String)

    Public Property StudentID() As String
        Get
            Return _StudentID
        End Get
        Set(ByVal value As String)
            _StudentID = value
        End Set
    End Property

    Public Property StudentIDs() As List(Of String)
        Get
            Return _StudentIDs
        End Get
        Set(ByVal value As List(Of String))
            _StudentIDs = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its name, this handles Activated, so it runs every time the form regains focus and
    ''' points the main window's report and menu items at this transcript.
    ''' </summary>
    Private Sub Student_Form_Pupil_Transcript_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Main.Report = CR_Transcript.ReportSource
        Main.InsertLineBreakMenuItem.Enabled = True
        Main.PrintMenuItem.Enabled = True

    End Sub
    Private Sub Student_Form_Pupil_Transcript_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

        Main.Report = CR_Transcript.ReportSource
        ' The menu items are disabled while another form has focus, even though Main.Report still
        ' refers to this report.
        Main.InsertLineBreakMenuItem.Enabled = False
        Main.PrintMenuItem.Enabled = False

    End Sub
    Private Sub Student_Form_Pupil_Transcript_Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If Main.CheckState() Then
            Exit Sub
        End If
    End Sub
    Private Sub Student_Form_Pupil_Transcript_Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim c_sqlCon As SqlClient.SqlConnection
        Dim c_sqlDa As SqlClient.SqlDataAdapter
        Dim Estate_Code As String
        Dim Transcript_Message As String
        Dim Mentor_Titles As String
        Dim d_GPA() As Main.LabelPair

        c_sqlCon = New SqlClient.SqlConnection(CStr(Main.ConnectionSource))
        c_sqlDa = New SqlClient.SqlDataAdapter("SELECT * FROM Server_Profile", c_sqlCon)

        ' The settings below are read by row position: 0 is the estate code, 1 the root unit code,
        ' 2 the transcript message and 3 the mentor titles, so the table must return at least four
        ' rows in that order.
        c_sqlDa.Fill(Transcript.Tables("Server_Profile"))

        Dim RootUnit_Code As String = CStr(Transcript.Tables("Server_Profile").Rows(1).Item("Property_Value"))
        ' Child units are only used when neither StudentIDs nor StudentID is given, with one
        ' Student_Details query per unit.
        Dim dt_Units As DataTable = Main.GetChildUnits(RootUnit_Code)

        c_sqlDa = New SqlClient.SqlDataAdapter(String.Empty, c_sqlCon)
        Dim dt_Progress As DataTable = New DataTable
        Dim CR_PopulateTranscript As New ReportLayout
        Dim STD As Main.GpaResult
        Dim Current_Date_Time As String = CStr(Now)
        Dim Counter As Integer = 1
        Dim Security As Main.UserPermissions

        Security = Main.GetPermissions

        If Security.CanExport = False Then
            CR_Transcript.ShowExportButton = False
        Else
            CR_Transcript.ShowExportButton = True
        End If

        Main.BusyState = True

        Estate_Code = String.Empty
        Transcript_Message = String.Empty
        Mentor_Titles = String.Empty
        Estate_Code = CStr(Transcript.Tables("Server_Profile").Rows(0).Item("Property_Value"))
        Transcript_Message = CStr(Transcript.Tables("Server_Profile").Rows(2).Item("Property_Value"))

        Mentor_Titles = CStr(Transcript.Tables("Server_Profile").Rows(3).Item("Property_Value"))

        Dim Term_GPA As Single = 0.0

        ' An empty list means either one student by StudentID or all students of the child units.
        If _StudentIDs.Count = 0 Then
            Main.SetStatusMessage("Collecting data....")
        Try
            'Retrieve all data
            Dim c As Integer = 0
            Dim d_StudentTable() As Main.LabelPair
            Dim d_Student As BackupDataSet = New BackupDataSet(CStr(Main.GetFilePath))
            If _StudentID <> String.Empty Then
                ReDim d_StudentTable(0)
                ' Single quotes are doubled so the ID stays inside the SQL literal, for example
                ' O'Neil becomes O''Neil.
                d_StudentTable(0).Caption = "SELECT * FROM Student_Details WHERE StudentID = '" & Replace(_StudentID, "'", "''") & "'"
                d_StudentTable(0).Value = "Student_Details"
            Else
                ' With zero child units this ReDim to -1 gives an empty query array.
                ReDim d_StudentTable(dt_Units.Rows.Count - 1)
                For Each dr_branch As DataRow In dt_Units.Rows
                    d_StudentTable(c).Caption = "SELECT * FROM Student_Details WHERE UnitCode = '" & Replace(CStr(dr_branch.Item("Unit_Code")), "'", "''") & "'"
                    d_StudentTable(c).Value = "Student_Details"
                    c += 1
                Next
            End If
            ' Each pair holds a query in Caption and a table name in Value; every pair here names
            ' Student_Details, and the rows are read back from that table.
            d_Student = Main.Fill_Dataset(d_StudentTable, Nothing)
            dt_Progress.Clear()
            dt_Progress = d_Student.Tables("Student_Details")

            Main.InitialiseProgressBar(dt_Progress.Rows.Count, 0, 1)
            Main.SetStatusMessage("Calculating student GPA - Total Rows: " & dt_Progress.Rows.Count)

            ReDim d_GPA(dt_Progress.Rows.Count - 1)
            Dim GPA_Index As Integer = 0
                'Calulate student  GPA for selected term (All for first iteration)
                For Each dr_Row As DataRow In dt_Progress.Rows
                    ' First pass: with False and 0, the MarginTop of the result is taken as the
                    ' term GPA, which feeds the second call.
                    Term_GPA = Main.Calc_GPA_Transcript(CStr(dr_Row("StudentID")), False, 0, String.Empty, String.Empty).MarginTop
                    ' The grade query is built from two StringLookup.jo fragments around a second
                    ' copy of the escaped ID; it runs after the loop into
                    ' Student_GPA_Target_Selection.
                    d_GPA(GPA_Index).Caption = "Select StudentTargetGrade,StudentCurrentGrade FROM Student_Details WHERE StudentID = '" & Replace(CStr(dr_Row("StudentID")), "'", "''") & StringLookup.jo(707903852) & Replace(CStr(dr_Row("StudentID")), "'", "''") & StringLookup.jo(707919862)
                    d_GPA(GPA_Index).Value = "Student_GPA_Target_Selection"

                    STD = Main.Calc_GPA_Transcript(CStr(dr_Row("StudentID")), True, Term_GPA, String.Empty, String.Empty)

                    ' The second call, with True and the term GPA, gives PaperName for StudentGPA
                    ' and MarginTop for ProgressSymbol.
                    dr_Row.Item("StudentGPA") = STD.PaperName
                    dr_Row.Item("ProgressSymbol") = STD.MarginTop

                    dr_Row.Item("TranscriptMessage") = Transcript_Message
                    dr_Row.Item("EstateName") = Estate_Code

                    dr_Row.Item("Mentor_Titles") = Mentor_Titles

                    ' CDate throws on a null StudentDOB, which jumps to the outer Catch, so the
                    ' remaining rows are skipped and only the rows imported so far reach the
                    ' report.
                    dr_Row("DOB") = Main.GetDate(CDate(dr_Row("StudentDOB")))

                    ' ImportRow copies the filled row, computed columns included, into Transcript,
                    ' because dr_Row belongs to the d_Student dataset.
                    Transcript.Tables("Student_Details").ImportRow(dr_Row)

                    GPA_Index += 1

                    ' Status and progress bar failures are swallowed so they cannot stop the loop.
                    Try
                        Main.SetStatusMessage("Updating Record - " & CStr(dt_Progress.Rows.IndexOf(dr_Row) + 1) & " of " & CStr(dt_Progress.Rows.Count))
                        Main.UpdateProgressBar(0)
                    Catch
                    End Try
                Next
            ' The existing Transcript is passed in and the result is assigned back, so the grade
            ' rows join the imported student rows.
            Transcript = Main.Fill_Dataset(d_GPA, Transcript)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            'Process of collecting rows.
            Dim d_Student As Integer = 0
            Dim D_ID As Integer = 0
            Dim d_Array As Integer = 0
            Dim D_Unit As BackupDataSet = New BackupDataSet(CStr(Main.GetFilePath))
            ' Both arrays are sized to the list and share the index d_Array, so each student gets
            ' one grade query and one details query at the same position.
            Dim D_USetID(_StudentIDs.Count - 1) As Main.LabelPair
            ReDim d_GPA(_StudentIDs.Count - 1)
            Main.SetStatusMessage("Collecting data....")
            Main.ResetProgressBar()
            Try
                For Each StudentID As String In _StudentIDs
                    Main.SetStatusMessage("Student GPA Calculation Processing Record: " & CStr(Counter) & " of " & CStr(_StudentIDs.Count))
                    Term_GPA = Main.Calc_GPA_Transcript(StudentID, False, 0, String.Empty, String.Empty).MarginTop
                    d_GPA(d_Array).Caption = "Select StudentTargetGrade,StudentCurrentGrade FROM Student_Details WHERE StudentID = '" & Replace(StudentID, "'", "''") & "'"
                    d_GPA(d_Array).Value = "Student_GPA_Target_Selection"

                    D_USetID(d_Array).Caption = "SELECT * FROM Student_Details WHERE StudentID = '" & Replace(StudentID, "'", "''") & "'"
                    D_USetID(d_Array).Value = "Student_Details"
                    d_Array += 1
                    Counter += 1
                    ' Lets the UI repaint and respond while the queries are built.
                    System.Windows.Forms.Application.DoEvents()
                Next
                ' Nothing is passed here, so Transcript becomes the dataset returned for the grade
                ' queries, and it must contain a Student_Details table for the imports below.
                Transcript = Main.Fill_Dataset(d_GPA, Nothing)
                D_Unit = Main.Fill_Dataset(D_USetID, Nothing)
                dt_Progress = D_Unit.Tables("Student_Details")

                Main.InitialiseProgressBar(dt_Progress.Rows.Count, 0, 1)
                Main.SetStatusMessage("Calculating student GPA - Total Rows: " & dt_Progress.Rows.Count)

                For Each dr As DataRow In dt_Progress.Rows
                    ' The same two-pass GPA calculation as in the other branch, done per fetched
                    ' row.
                    Term_GPA = Main.Calc_GPA_Transcript(CStr(dr("StudentID")), False, 0, String.Empty, String.Empty).MarginTop
                    STD = Main.Calc_GPA_Transcript(CStr(dr("StudentID")), True, Term_GPA, String.Empty, String.Empty)
                    dr.Item("StudentGPA") = STD.PaperName
                    dr.Item("ProgressSymbol") = STD.MarginTop

                    dr.Item("TranscriptMessage") = Transcript_Message
                    dr.Item("EstateName") = Estate_Code

                    dr.Item("Mentor_Titles") = Mentor_Titles

                    dr("DOB") = Main.GetDate(CDate(dr("StudentDOB")))

                    Transcript.Tables("Student_Details").ImportRow(dr)

                    Try
                        Main.SetStatusMessage("Updating Record - " & CStr(dt_Progress.Rows.IndexOf(dr) + 1) & " of " & CStr(dt_Progress.Rows.Count))
                        Main.UpdateProgressBar(0)
                    Catch
                    End Try
                Next
                If _StudentID <> String.Empty Then
                    Exit Try
                End If
                d_Student += 1
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

        Main.SetStatusMessage("Resolving Query - Please Wait....")
        Main.ResetProgressBar()

        ' Runs after either branch, even after a caught exception, binding whatever Transcript
        ' holds at that point.
        CR_PopulateTranscript.SetDataSource(Transcript)
        CR_Transcript.ReportSource = CR_PopulateTranscript
        ' The viewer's own print button is hidden; printing is left to the main window's Print
        ' menu item, which the Activated handler enables.
        CR_Transcript.ShowPrintButton = False
        Me.Update()

        Dim empty_DT As New DataTable

        Main.ClearStatusMessage()

        Main.BusyState = False

    End Sub

End Class
