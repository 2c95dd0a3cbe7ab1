''' <summary>
''' Shows a student report in one of three modes picked by ResultType: "NTU", "DEREG", or any other
''' value for general results. Load sets the caption, fills the three combo boxes from the course,
''' level and unit queries, and applies the user's export right. UpdateReport loads instruction data
''' and takes a parameter from it to run the results query. It then builds one filter caption per
''' result row into a LabelPair array, passes that array to Main.Fill_Dataset, and binds the
''' returned dataset to a new report through SetReportSource. Main's BusyState, StopLoop, status bar
''' and progress bar are shared with this form. ResultType must be set before the form loads.
''' </summary>
Public Class Test_Results

    ''' <summary>
    ''' One connection shared by every adapter here; SqlDataAdapter.Fill opens it when closed and
    ''' closes it again afterwards.
    ''' </summary>
    Dim db_conx As New SqlClient.SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    ''' <summary>
    ''' Form-level adapter; UpdateReport replaces its GET_DEFAULTS text with the results query
    ''' through Me.DAPTR, which is distinct from the local DAPTR variables that shadow it.
    ''' </summary>
    Dim DAPTR As New SqlClient.SqlDataAdapter(Queries.GET_DEFAULTS, db_conx)
    ''' <summary>
    ''' Holds the COURSES, LEVELS, INST_DTA and RESULTS tables; UpdateReport replaces it with
    ''' whatever Fill_Dataset returns, so later runs clear and refill that returned set.
    ''' </summary>
    Dim DSPTR As New BackupDataSet(CStr(My.Forms.Main.GetFilePath))
    Dim m_ResultType As String

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Declared as Object but stored in a String field, so any assigned value is converted to a
    ''' string when set.
    ''' </summary>
    Public Property ResultType() As Object
        Get
            Return m_ResultType
        End Get
        Set(ByVal value As Object)
            m_ResultType = value
        End Set
    End Property

    Private Sub Test_Results_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Main's edit and print commands act on whatever report it holds, so the active window
        ' publishes its viewer's report here; CType gives Nothing if no report is loaded yet.
        My.Forms.Main.Report = CType(ReportViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        My.Forms.Main.EditMenuItem.Enabled = True
        My.Forms.Main.PrintMenuItem.Enabled = True

    End Sub

    Private Sub Test_Results_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        ' Main still receives this report reference on deactivation, but the menu items are
        ' disabled until a report window is activated again.
        My.Forms.Main.Report = CType(ReportViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        My.Forms.Main.EditMenuItem.Enabled = False
        My.Forms.Main.PrintMenuItem.Enabled = False

    End Sub

    Private Sub Test_Reports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' While Main reports a busy state the close is refused, and StopLoop is raised so the row
        ' loop in UpdateReport exits at its next check.
        If My.Forms.Main.CheckState() = True Then

            e.Cancel = True
            Dialogs.ShowMessage("Please wait until the report has finished loading.", 3, 0, False, DialogResult.OK)
            My.Forms.Main.StopLoop = True
            Exit Sub

        End If

    End Sub

    Private Sub Test_Results_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim UserRights As Main.UserPermissions

        If m_ResultType = "NTU" Then

            Me.Text = "NTU Students"

        ElseIf m_ResultType = "DEREG" Then

            Me.Text = "Deregistered Students"

        Else

            Me.Text = "Student Results"

        End If

        ' This local adapter hides the field and is reused for three queries by swapping its
        ' CommandText before each Fill.
        Dim DAPTR As New SqlClient.SqlDataAdapter(Queries.GET_COURSES, db_conx)
        DAPTR.Fill(DSPTR.Tables("COURSES"))
        UnitsComboBox.Items.Clear()
        ' "ALL TERMS" is the value UpdateReport compares against to leave the term condition out
        ' of its filters; the rest of this list is course_name values.
        UnitsComboBox.Items.Insert(0, "ALL TERMS")
        For Each ROWPTR As DataRow In DSPTR.Tables("COURSES").Rows
            UnitsComboBox.Items.Add(ROWPTR("course_name"))
        Next

        DAPTR.SelectCommand.CommandText = Queries.GET_LEVELS
        DAPTR.Fill(DSPTR.Tables("LEVELS"))
        TermComboBox.Items.Clear()
        For Each ROWPTR As DataRow In DSPTR.Tables("LEVELS").Rows
            TermComboBox.Items.Add(ROWPTR("level_name"))
        Next

        ' Unit names go into a separate table rather than into DSPTR.
        Dim DTTRPTR As New DataTable()
        'Populate LevelComboBox
        DAPTR.SelectCommand.CommandText = Queries.GET_UNITS
        DAPTR.Fill(DTTRPTR)
        LevelComboBox.Items.Clear()
        For Each RWPTR As DataRow In DTTRPTR.Rows
            LevelComboBox.Items.Add(RWPTR("unit_name"))
        Next

        UserRights = My.Forms.Main.GetPermissions

        If UserRights.CanExport = False Then

            ReportViewer.ShowExportButton = False

        Else

            ReportViewer.ShowExportButton = True

        End If

        ' The viewer's own print button is always hidden; Main's PrintMenuItem, enabled on
        ' activation, is the print route this file sets up.
        ReportViewer.ShowPrintButton = False

        If m_ResultType = "DEREG" Then
            ' DEREG mode locks this box to "ALL TERMS", so in that mode the captions built in
            ' UpdateReport normally take the branch without a term condition.
            UnitsComboBox.Enabled = False
            UnitsComboBox.Text = "ALL TERMS"
        Else
            UnitsComboBox.Enabled = True
        End If

    End Sub

    Public Sub UpdateReport(ByVal MyCourse As String)

        ' The dataset is cleared before any early exit, so an empty MyCourse or a busy Main leaves
        ' the tables empty while the viewer keeps its current source.
        DSPTR.Clear()
        ReportViewer.RefreshReport()
        My.Forms.Main.SetStatusMessage("Loading...")
        If MyCourse = String.Empty Then
            My.Forms.Main.ClearStatusMessage()
            Exit Sub
        Else
            If My.Forms.Main.CheckState() = True Then
                My.Forms.Main.ClearStatusMessage()
                Exit Sub
            End If
        End If

        ' Each error handler and early exit below resets this flag to False.
        My.Forms.Main.BusyState = True

        Dim DAPTR As New SqlClient.SqlDataAdapter(Queries.GET_INST_DATA, db_conx)
        Dim CRPTR As String = String.Empty
        Dim RowGrade As Main.GpaResult
        Dim QueryIndex As Integer
        Dim ARRPTR() As Main.LabelPair
        Dim APPPTR As BackupDataSet
        Dim DTTRPTR As New DataTable()
        Dim ResultReport As SectionedReport2
        Dim NtuReport As SecondReport
        Dim DeregReport As FirstReport

        'Get the instruction data
        Try
            DAPTR.Fill(DSPTR.Tables("INST_DTA"))
        Catch
            My.Forms.Main.ClearStatusMessage()
            My.Forms.Main.BusyState = False
            ' The fill error is rethrown to the caller after the status bar and busy flag are
            ' reset.
            Throw
        End Try

        Try
            ' Reads PARAMETER_VALUE from the row at index 1, the second row; a missing row or
            ' column throws here and is swallowed, leaving CRPTR empty so the message below is
            ' shown.
            CRPTR = DSPTR.Tables("INST_DTA").Rows(1)("PARAMETER_VALUE")
        Catch ex As Exception
        End Try

        If CRPTR = String.Empty Then

            Dialogs.ShowMessage("No instruction data could be found." & Environment.NewLine & _
       "Please export or create new instruction data and try again.", 1, 0, False, DialogResult.OK)
            My.Forms.Main.ClearStatusMessage()
            My.Forms.Main.BusyState = False
            Exit Sub

        End If

        ' The parameter value is placed between GET_OBJECT_1, _2 and _3, appearing twice in the
        ' query text, which then runs on the form-level adapter.
        Me.DAPTR.SelectCommand.CommandText = Queries.GET_OBJECT_1 & _
        CRPTR & Queries.GET_OBJECT_2 & _
        CRPTR & Queries.GET_OBJECT_3
        Try
            Me.DAPTR.Fill(DSPTR.Tables("RESULTS"))
        Catch
            My.Forms.Main.ClearStatusMessage()
            My.Forms.Main.BusyState = False
            Throw
        End Try

        QueryIndex = 0

        APPPTR = New BackupDataSet(CStr(My.Forms.Main.GetFilePath))

        ' Bounds 0 To Count give Count + 1 slots; with 3 result rows, indices 0 to 3 exist and the
        ' loop fills 0 to 2.
        ReDim ARRPTR(0 To (DSPTR.Tables("RESULTS").Rows.Count))

        If m_ResultType = "NTU" Then

            My.Forms.Main.InitialiseProgressBar(DSPTR.Tables("RESULTS").Rows.Count, 0, 1)
            My.Forms.Main.SetStatusMessage("Generating Query - " & DSPTR.Tables("RESULTS").Rows.Count & " items.")

            For Each ROWPTR As DataRow In DSPTR.Tables("RESULTS").Rows

                ' Without a term, a row with INDEX M101, year 2 and level A gives "Subject =
                ' 'M101' AND (year = '2' AND level = 'A') AND (Subject ='M101' AND (year = '2' AND
                ' level = 'A'))".
                If UnitsComboBox.Text = "ALL TERMS" Then

                    ARRPTR(QueryIndex).Caption = "Subject = '" & _
                    ROWPTR("INDEX") & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "') AND (Subject ='" & _
                    ROWPTR("INDEX") & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "'))"

                Else

                    ARRPTR(QueryIndex).Caption = "Subject = '" & _
                    ROWPTR("INDEX") & "' AND term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "') AND (Subject ='" & _
                    ROWPTR("INDEX") & "' AND term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "'))"

                End If

                ' Every pair in every mode gets the same Queries.RESULT_REPORT value; only the
                ' caption varies.
                ARRPTR(QueryIndex).Value = Queries.RESULT_REPORT

                QueryIndex += 1

                ' IndexOf + 1 turns the zero-based row position into the 1-based count shown, e.g.
                ' "Importing 1 of 3 items."
                My.Forms.Main.SetStatusMessage("Importing " & _
                          (DSPTR.Tables("RESULTS").Rows.IndexOf(ROWPTR) + 1) & " of " & _
                          DSPTR.Tables("RESULTS").Rows.Count & " items.")
                My.Forms.Main.UpdateProgressBar(0)

                ' Cancellation is checked after each row; StopLoop is reset here so the next run
                ' is not cancelled at once, and no report is bound.
                If My.Forms.Main.StopLoop = True Then

                    My.Forms.Main.ClearStatusMessage()
                    My.Forms.Main.ResetProgressBar()
                    My.Forms.Main.BusyState = False
                    My.Forms.Main.StopLoop = False
                    Exit Sub

                End If

            Next

            ' The returned dataset replaces DSPTR and becomes the report's data source.
            DSPTR = My.Forms.Main.Fill_Dataset(ARRPTR, DSPTR)
            'Construct Crystal Report
            NtuReport = New SecondReport
            NtuReport.SetDataSource(DSPTR)

            SetReportSource(NtuReport)

        ElseIf m_ResultType = "DEREG" Then

            My.Forms.Main.InitialiseProgressBar(DSPTR.Tables("RESULTS").Rows.Count, 0, 1)
            My.Forms.Main.SetStatusMessage("Generating Query - " & DSPTR.Tables("RESULTS").Rows.Count & " items.")

            For Each ROWPTR As DataRow In DSPTR.Tables("RESULTS").Rows

                'convert the grade letter to a grade point
                Try
                    ' Any failure while computing grades resets Main's status bar, progress bar
                    ' and busy flag before it is rethrown.
                    RowGrade = My.Forms.Main.Calc_GPA_Transcript(CStr(ROWPTR("INDEX")), False, 0, LevelComboBox.Text, TermComboBox.Text)
                Catch
                    My.Forms.Main.ClearStatusMessage()
                    My.Forms.Main.ResetProgressBar()
                    My.Forms.Main.BusyState = False
                    Throw
                End Try
                ' The PaperName, MarginTop and MarginLeft fields of the result fill the grade
                ' point, letter and comment columns of the row in place.
                ROWPTR("GRADE POINT") = RowGrade.PaperName
                ROWPTR("GRADE LETTER") = RowGrade.MarginTop
                ROWPTR("GRADE COMMENT") = RowGrade.MarginLeft

                If UnitsComboBox.Text = "ALL TERMS" Then

                    ' This caption uses only combo box text, so every row gets an identical entry;
                    ' the ALL TERMS form also adds mode='FT'.
                    ARRPTR(QueryIndex).Caption = "(year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "' AND mode='FT') AND (year ='" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "')"

                Else

                    ARRPTR(QueryIndex).Caption = "term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "') AND term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "')"

                End If

                ARRPTR(QueryIndex).Value = Queries.RESULT_REPORT

                QueryIndex += 1

                My.Forms.Main.SetStatusMessage("Importing " & _
                          (DSPTR.Tables("RESULTS").Rows.IndexOf(ROWPTR) + 1) & " of " & _
                          DSPTR.Tables("RESULTS").Rows.Count & " items.")

                My.Forms.Main.UpdateProgressBar(0)

                If My.Forms.Main.StopLoop = True Then

                    My.Forms.Main.ClearStatusMessage()
                    My.Forms.Main.ResetProgressBar()
                    My.Forms.Main.BusyState = False
                    My.Forms.Main.StopLoop = False
                    Exit Sub

                End If

            Next

            DSPTR = My.Forms.Main.Fill_Dataset(ARRPTR, DSPTR)
            'Construct Crystal Report
            DeregReport = New FirstReport
            DeregReport.SetDataSource(DSPTR)

            SetReportSource(DeregReport)

        Else

            ' The default mode builds the same row-independent captions as DEREG but writes no
            ' grade columns.
            My.Forms.Main.InitialiseProgressBar(DSPTR.Tables("RESULTS").Rows.Count, 0, 1)
            My.Forms.Main.SetStatusMessage("Generating Query - " & DSPTR.Tables("RESULTS").Rows.Count & " items.")

            For Each ROWPTR As DataRow In DSPTR.Tables("RESULTS").Rows

                If UnitsComboBox.Text = "ALL TERMS" Then

                    ARRPTR(QueryIndex).Caption = "(year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "' AND mode='FT') AND (year ='" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "')"

                Else

                    ARRPTR(QueryIndex).Caption = "term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "') AND term = '" & _
                    UnitsComboBox.Text & "' AND (year = '" & _
                    TermComboBox.Text & "' AND level = '" & LevelComboBox.Text & "')"

                End If

                ARRPTR(QueryIndex).Value = Queries.RESULT_REPORT

                QueryIndex += 1

                My.Forms.Main.SetStatusMessage("Importing " & _
                          (DSPTR.Tables("RESULTS").Rows.IndexOf(ROWPTR) + 1) & " of " & _
                          DSPTR.Tables("RESULTS").Rows.Count & " items.")

                My.Forms.Main.UpdateProgressBar(0)

                If My.Forms.Main.StopLoop = True Then

                    My.Forms.Main.ClearStatusMessage()
                    My.Forms.Main.ResetProgressBar()
                    My.Forms.Main.BusyState = False
                    My.Forms.Main.StopLoop = False
                    Exit Sub

                End If

            Next

            My.Forms.Main.SetStatusMessage("Generating report...")
            DSPTR = My.Forms.Main.Fill_Dataset(ARRPTR, DSPTR)
            'Construct Crystal Report
            ResultReport = New SectionedReport2
            ResultReport.SetDataSource(DSPTR)

            SetReportSource(ResultReport)

        End If

        ' The busy flag is cleared only after the report is bound, so the close guard holds until
        ' loading is complete.
        My.Forms.Main.SetStatusMessage("Loading report...")
        Dim myTABLEPTR As New DataTable()
        My.Forms.Main.ResetProgressBar()
        My.Forms.Main.ClearStatusMessage()
        My.Forms.Main.BusyState = False

    End Sub

    Private Sub SetReportSource(ByVal NewReport As CrystalDecisions.CrystalReports.Engine.ReportDocument)

        ' TryCast gives Nothing when the viewer has no report, so the first call skips disposal.
        Dim OldReport As CrystalDecisions.CrystalReports.Engine.ReportDocument = _
            TryCast(ReportViewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' The new report is bound before the old one is closed, so the viewer never points at a
        ' disposed document.
        ReportViewer.ReportSource = NewReport
        ' The identity check keeps a report that is rebound to the viewer from being disposed
        ' while still shown.
        If OldReport IsNot Nothing AndAlso OldReport IsNot NewReport Then
            ' Main's reference is moved to the new report so its menu commands never act on the
            ' disposed one.
            If My.Forms.Main.Report Is OldReport Then My.Forms.Main.Report = NewReport
            OldReport.Close()
            OldReport.Dispose()
        End If

    End Sub

    Private Sub Btn_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateButton.Click

        ' The course box text is passed, so an empty selection makes UpdateReport return without
        ' loading.
        UpdateReport(UnitsComboBox.Text)

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        ' Closing goes through the FormClosing handler, which refuses while a report is still
        ' loading.
        Me.Close()

    End Sub
End Class
