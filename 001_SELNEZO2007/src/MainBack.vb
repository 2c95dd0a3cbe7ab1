' Drives the main MDI window's session menu commands and the end-of-session pass over student
' records. The start and close handlers check the user's permissions, close every open child
' window and then show the start dialog or run EndSession. EndSession reads settings, students,
' levels and units through SqlDataAdapters. For each student it either advances the level or
' copies the row into the form's _store table with a flag value, using Min_Units_Attained and
' HasCompletedPrerequisite for the checks. It then writes the student changes back, rotates the
' stored period value and sets which session menu items are enabled.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Runs only when the permission object allows it. It closes every MDI child, then shows the
    ''' start dialog modally and clears BusyState once the dialog returns.
    ''' </summary>
    Private Sub HandleStartClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim SecurityPermissions As UserPermissions = Nothing

        ' The permissions come back as Object and are cast here, so the cast fails if
        ' GetPermissions returns another type.
        SecurityPermissions = CType(GetPermissions, UserPermissions)
        If SecurityPermissions.CanEmail = False Then
            Dialogs.DisplayInformationMessage("Access Denied! you do not have sufficient privileges to load & save the backup data file.", 0, 0, False, Windows.Forms.DialogResult.OK)
            Return
        End If
        Dialogs.DisplayInformationMessage("Access Granted.", 3, 0, False, Windows.Forms.DialogResult.OK)

        ' Closing all MDI chilren
        Try
            ' Closing a child can raise an exception, for example from its own closing handlers.
            ' The empty Catch ignores it, so the start dialog still opens.
            For Each Child As Form In Me.MdiChildren
                Child.Close()
            Next
        Catch
        End Try

        Try
            My.Forms.StartDialog.ShowDialog()
            BusyState = False
        Catch
            ' Any failure while showing the dialog is reported, and the dialog instance is
            ' disposed so the next click gets a fresh instance. CreateDump is then called and the
            ' status text cleared.
            Dialogs.DisplayInformationMessage(StringLookup.GetString(707904755), 3, 0, False, Windows.Forms.DialogResult.OK)
            My.Forms.StartDialog.Dispose()
            CreateDump()
            ClearStatusMessage()
            BusyState = False
        End Try
    End Sub

    Private Sub HandleOpenFirstViewClick(ByVal sender As Object, ByVal e As EventArgs)
        ' When CheckState returns True the click does nothing, so the view is neither shown nor
        ' reparented.
        If CheckState() Then Return

        Try
            ' Setting MdiParent before Show makes the default form instance open inside this
            ' window rather than as a top-level form.
            My.Forms.FirstView.MdiParent = Me
            My.Forms.FirstView.Show()
        Catch ex As Exception
            Dialogs.DisplayInformationMessage(ex.Message, 3, 0, False, Windows.Forms.DialogResult.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as HandleOpenFirstViewClick, for the second view form.
    ''' </summary>
    Private Sub HandleOpenSecondViewClick(ByVal sender As Object, ByVal e As EventArgs)
        If CheckState() Then Return

        Try
            My.Forms.SecondView.MdiParent = Me
            My.Forms.SecondView.Show()
        Catch ex As Exception
            Dialogs.DisplayInformationMessage(ex.Message, 3, 0, False, Windows.Forms.DialogResult.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to the Close and End Session menu item. After the state and permission checks it
    ''' closes any open children and then runs EndSession.
    ''' </summary>
    Private Sub HandleCloseAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles CloseAndEndSessionMenuItem.Click
        If CheckState() Then Return

        ' Reads the _permissions field, unlike HandleStartClick, which fetches the permissions
        ' afresh.
        If Not _permissions.CanSave Then
            Dialogs.DisplayInformationMessage("Access Denied! you do not have sufficient privileges to load & save the backup data file.", 0, 0, False, Windows.Forms.DialogResult.OK)
            Return
        End If

        ' The notice and the closing of children happen only when a child is active. EndSession
        ' runs in both cases.
        If ActiveMdiChild Is Nothing Then
        Else
            Dialogs.DisplayInformationMessage(StringLookup.GetString(707904611), 3, 0, False, Windows.Forms.DialogResult.OK)

            ' Closing all MDI chilren
            Try
                For Each Child As Form In Me.MdiChildren
                    Child.Close()
                Next
            Catch ex As Exception
            End Try
        End If

        ' Refresh repaints the form before EndSession's long database work starts, so the status
        ' message is visible meanwhile.
        SetStatusMessage(StringLookup.GetString(707904411))
        Me.Refresh()
        EndSession()
        BusyState = False
    End Sub

    ''' <summary>
    ''' Attached to StudentAdapter.RowUpdating in EndSession. It passes the row's string form, the
    ''' row itself and the event args to TimeStamp before each student row is written.
    ''' </summary>
    Public Sub RowUpdating(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs)
        Me.TimeStamp(e.Row.ToString(), e.Row, e)
    End Sub

    ''' <summary>
    ''' Works through every student returned by the student query. A student below the required
    ''' level is moved one level up. Otherwise the unit total and prerequisites are checked, and
    ''' failing rows are copied into _store with a flag value. The changed student rows are saved,
    ''' and the period value in the eighth settings row moves on to the next existing period. No
    ''' changes reach the database if any step fails before StudentAdapter.Update.
    ''' </summary>
    Public Sub EndSession()
        Dim RequiredLevel, CurrentLevel As Integer
        Dim StudentsFlagged, StudentFlagged As Boolean
        Dim StudentAdapter, ProgressAdapter, LevelAdapter, UnitAdapter, SettingsAdapter As SqlDataAdapter
        ' Every adapter shares this connection. Fill and Update open and close it themselves when
        ' it is closed, so it is never opened explicitly.
        Dim Connection As New SqlConnection(CStr(ConnectionSource))

        StudentAdapter = New SqlDataAdapter(StringLookup.GetString(707904472), Connection)
        ProgressAdapter = New SqlDataAdapter(StringLookup.GetString(707904296), Connection)
        LevelAdapter = New SqlDataAdapter(StringLookup.GetString(707904368), Connection)
        UnitAdapter = New SqlDataAdapter(StringLookup.GetString(707904146), Connection)
        SettingsAdapter = New SqlDataAdapter(StringLookup.GetString(707899157), Connection)

        ' BackupDataSet is built from the file path and supplies the tables by name that the
        ' adapters fill.
        Dim Data As New BackupDataSet(CStr(GetFilePath))

        RequiredLevel = 0
        CurrentLevel = 0
        StudentsFlagged = False
        StudentFlagged = False

        ' Attaching the handler before any Update means each student row passes through
        ' RowUpdating and TimeStamp when it is saved.
        AddHandler StudentAdapter.RowUpdating, AddressOf RowUpdating
        SettingsAdapter.Fill(Data.Tables(StringLookup.GetString(707898510)))

        Dim NewStore As BackupDataSet
        Dim PeriodIndex, MaximumPeriod, MinimumPeriod, CurrentPeriod, PeriodValue, HighestPeriod As Integer
        Dim StudentBuilder As SqlCommandBuilder
        Dim SettingsUpdateAdapter, PeriodAdapter As SqlDataAdapter
        Dim SettingsBuilder As SqlCommandBuilder
        Dim SettingsConnection As SqlConnection
        Dim SettingsData As BackupDataSet
        Dim NextLevel As String
        Dim UnitIndex, ProgressIndex As Long
        Dim Status As StatusFlags
        Dim PrerequisiteAdapter As SqlDataAdapter
        Dim FlaggedRow As DataRow
        Dim ProgressStatus As String
        Dim RowIndex As Integer

        ' The second row of the settings table holds the value the student query filters on. If it
        ' is empty or equals the looked-up value, the method stops before anything is marked busy.
        If Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527)) = String.Empty Or Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527)) = StringLookup.GetString(707898539) Then
            Dialogs.DisplayInformationMessage(StringLookup.GetString(707904181) & Environment.NewLine & StringLookup.GetString(707898612), 3, 0, False, Windows.Forms.DialogResult.OK)
            Return
        End If

        BusyState = True

        ' The settings value is embedded four times as quoted SQL literals. EscapeQuotes doubles
        ' any single quotes in it so the literal stays closed.
        StudentAdapter.SelectCommand.CommandText = StringLookup.GetString(707904024) & EscapeQuotes(Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527))) & StringLookup.GetString(707904080) & EscapeQuotes(Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527))) & StringLookup.GetString(707904080) & EscapeQuotes(Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527))) & StringLookup.GetString(707903951) & EscapeQuotes(Data.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527))) & StringLookup.GetString(707903746)
        StudentAdapter.Fill(Data.Tables(StringLookup.GetString(707898647)))
        LevelAdapter.Fill(Data.Tables(StringLookup.GetString(707895306)))
        UnitAdapter.Fill(Data.Tables(StringLookup.GetString(707898832)))

        ' Replaces the form's _store with an empty data set. Only students flagged in this run end
        ' up in its student table for the exception dialog.
        NewStore = New BackupDataSet(CStr(GetFilePath))
        _store = NewStore

        ' The progress bar is sized to the student count with a step of one. UpdateProgressBar
        ' advances it once per student at NextStudent.
        InitialiseProgressBar(Data.Tables(StringLookup.GetString(707898647)).Rows.Count, 0, 1)
        IsGraduating = True

        Try
            ' Rows are edited in place while being enumerated. Only field values change, never the
            ' row collection, so the For Each stays valid.
            For Each StudentRow As DataRow In Data.Tables(StringLookup.GetString(707898647)).Rows
                ProgressAdapter.SelectCommand.CommandText = StringLookup.GetString(707903781) & EscapeQuotes(StudentRow(StringLookup.GetString(707897805))) & StringLookup.GetString(707903852) & EscapeQuotes(StudentRow(StringLookup.GetString(707897805))) & StringLookup.GetString(707919862)
                ' The progress table is cleared before every Fill. Otherwise Fill would append
                ' rows, and rows from earlier students would mix with this student's.
                Data.Tables(StringLookup.GetString(707898660)).Rows.Clear()
                ProgressAdapter.Fill(Data.Tables(StringLookup.GetString(707898660)))

                Try
                    ' Both levels come from FindValue's Label converted to Integer. A missing
                    ' lookup or a non-numeric label throws, and the whole run stops with a message
                    ' naming the student.
                    CurrentLevel = CInt(Data.FindValue(StringLookup.GetString(707895306), StringLookup.GetString(707888442), StringLookup.GetString(707903633), CStr(StudentRow(StringLookup.GetString(707888793)))).Label)
                    RequiredLevel = CInt(Data.FindValue(StringLookup.GetString(707898832), StringLookup.GetString(707895595), StringLookup.GetString(707903658), CStr(StudentRow(StringLookup.GetString(707895483)))).Label)
                Catch
                    Dialogs.DisplayInformationMessage(StringLookup.GetString(707903664) & StudentRow(StringLookup.GetString(707897805)) & StringLookup.GetString(707903717), 1, 0, False, Windows.Forms.DialogResult.OK)
                    ResetProgressBar()
                    ClearStatusMessage()
                    IsGraduating = False
                    BusyState = False
                    Return
                End Try

                ' Example: CurrentLevel 2 and RequiredLevel 4 gives a student who gets the label
                ' for level 3 and no other checks this run.
                If CurrentLevel < RequiredLevel Then
                    NextLevel = String.Empty
                    Try
                        ' Looks up the level whose number is CurrentLevel + 1 and takes its label.
                        ' If no such level exists the run is aborted and a dump is created.
                        NextLevel = Data.FindValue(StringLookup.GetString(707895306), StringLookup.GetString(707903633), StringLookup.GetString(707888442), CStr(CurrentLevel + 1)).Label
                    Catch ex As Exception
                        Dialogs.DisplayInformationMessage(StringLookup.GetString(707903492) & StudentRow(StringLookup.GetString(707897805)) & StringLookup.GetString(707903572), 3, 0, False, Windows.Forms.DialogResult.OK)
                        CreateDump()
                        ClearStatusMessage()
                        IsGraduating = False
                        BusyState = False
                        Return
                    End Try
                    StudentRow(StringLookup.GetString(707888793)) = NextLevel
                Else
                    ' Min_Units_Attained runs its own queries with the student id and the unit
                    ' label looked up here. It returns IsActive False when the counted total is
                    ' below the unit's threshold.
                    Status = Me.Min_Units_Attained(CStr(StudentRow(StringLookup.GetString(707897805))), Data.FindValue(StringLookup.GetString(707898832), StringLookup.GetString(707895595), StringLookup.GetString(707895714), CStr(StudentRow(StringLookup.GetString(707895483)))).Label)

                    If Not Status.IsActive Then
                        ' The flag value is written into the student row. ImportRow then copies
                        ' that row, flag included, into _store's student table. The row in Data
                        ' keeps the value as well.
                        FlaggedRow = _store.Tables(StringLookup.GetString(707898647)).NewRow()
                        FlaggedRow = StudentRow
                        FlaggedRow(StringLookup.GetString(707911572)) = StringLookup.GetString(707911590)
                        _store.Tables(StringLookup.GetString(707898647)).ImportRow(FlaggedRow)
                        StudentsFlagged = True
                        StudentFlagged = True
                    Else
                        UnitIndex = 0
                        ProgressIndex = 0

                        ' Builds the prerequisite query for the unit found through the student
                        ' row's field. The unit label appears twice, each time escaped.
                        PrerequisiteAdapter = New SqlDataAdapter(StringLookup.GetString(707911646) & EscapeQuotes(Data.FindValue(StringLookup.GetString(707898832), StringLookup.GetString(707895595), StringLookup.GetString(707895714), CStr(StudentRow(StringLookup.GetString(707889726)))).Label) & StringLookup.GetString(707911478) & EscapeQuotes(Data.FindValue(StringLookup.GetString(707898832), StringLookup.GetString(707895595), StringLookup.GetString(707895714), CStr(StudentRow(StringLookup.GetString(707889726)))).Label) & StringLookup.GetString(707911309), Connection)
                        Data.Tables(StringLookup.GetString(707898626)).Rows.Clear()
                        PrerequisiteAdapter.Fill(Data.Tables(StringLookup.GetString(707898626)))

                        ' For each prerequisite unit the current progress rows are scanned first.
                        ' A match with the completed status value jumps to NextUnit without a
                        ' database call.
                        Do While UnitIndex < Data.Tables(StringLookup.GetString(707898626)).Rows.Count
                            ProgressIndex = 0
                            Do While ProgressIndex < Data.Tables(StringLookup.GetString(707898660)).Rows.Count
                                Try
                                    ' A row matches when its unit field equals the prerequisite's
                                    ' unit field and its status equals the completed value. DBNull
                                    ' in either field makes the comparison throw, and the Catch
                                    ' treats that as done too.
                                    If Data.Tables(StringLookup.GetString(707898660)).Rows(CInt(ProgressIndex))(StringLookup.GetString(707897831)) = Data.Tables(StringLookup.GetString(707898626)).Rows(CInt(UnitIndex))(StringLookup.GetString(707897831)) And Data.Tables(StringLookup.GetString(707898660)).Rows(CInt(ProgressIndex))(StringLookup.GetString(707919636)) = StringLookup.GetString(707911300) Then
                                        GoTo NextUnit
                                    End If
                                Catch
                                    GoTo NextUnit
                                End Try
                                ProgressIndex += 1
                            Loop

                            ' The extra query runs only when no progress row already settled the
                            ' unit. The first unfinished prerequisite flags the student and ends
                            ' the unit loop.
                            If Not HasCompletedPrerequisite(CStr(StudentRow(StringLookup.GetString(707897805))), CStr(Data.Tables(StringLookup.GetString(707898626)).Rows(CInt(UnitIndex))(StringLookup.GetString(707897831)))) Then
                                FlaggedRow = _store.Tables(StringLookup.GetString(707898647)).NewRow()
                                FlaggedRow = StudentRow
                                FlaggedRow(StringLookup.GetString(707911572)) = StringLookup.GetString(707911313)
                                _store.Tables(StringLookup.GetString(707898647)).ImportRow(FlaggedRow)
                                StudentsFlagged = True
                                StudentFlagged = True
                                Exit Do
                            End If
NextUnit:
                            UnitIndex += 1
                        Loop

                        ' The progress table is refilled with a second query for the same student
                        ' and then checked row by row.
                        ProgressAdapter.SelectCommand.CommandText = StringLookup.GetString(707911389) & EscapeQuotes(StudentRow(StringLookup.GetString(707897805))) & StringLookup.GetString(707911201) & EscapeQuotes(StudentRow(StringLookup.GetString(707897805))) & StringLookup.GetString(707911268)
                        Data.Tables(StringLookup.GetString(707898660)).Rows.Clear()
                        ProgressAdapter.Fill(Data.Tables(StringLookup.GetString(707898660)))

                        For Each ProgressRow As DataRow In Data.Tables(StringLookup.GetString(707898660)).Rows
                            ProgressStatus = String.Empty
                            Try
                                ' A DBNull status makes CStr throw. The Catch turns it into an
                                ' empty string, which never equals the completed value.
                                ProgressStatus = CStr(ProgressRow(StringLookup.GetString(707919636)))
                            Catch ex As Exception
                                ProgressStatus = String.Empty
                            End Try

                            If ProgressStatus <> StringLookup.GetString(707911300) AndAlso Not HasCompletedPrerequisite(CStr(StudentRow(StringLookup.GetString(707897805))), CStr(ProgressRow(StringLookup.GetString(707897831)))) Then
                                RowIndex = -1
                                ' FindValue's Ticks is used as the row index in _store. The code
                                ' treats -1 as meaning the student has no flagged row there yet.
                                RowIndex = CInt(_store.FindValue(StringLookup.GetString(707898647), StringLookup.GetString(707897805), StringLookup.GetString(707897805), CStr(StudentRow(StringLookup.GetString(707897805)))).Ticks)
                                ' A student already flagged keeps one row, whose flag value is
                                ' overwritten. A new flag imports a row and skips straight to the
                                ' next student.
                                If RowIndex <> -1 Then
                                    _store.Tables(StringLookup.GetString(707898647)).Rows(RowIndex)(StringLookup.GetString(707911572)) = StringLookup.GetString(707911047)
                                    StudentsFlagged = True
                                    StudentFlagged = True
                                Else
                                    FlaggedRow = _store.Tables(StringLookup.GetString(707898647)).NewRow()
                                    FlaggedRow = StudentRow
                                    FlaggedRow(StringLookup.GetString(707911572)) = StringLookup.GetString(707911148)
                                    _store.Tables(StringLookup.GetString(707898647)).ImportRow(FlaggedRow)
                                    StudentFlagged = True
                                    StudentsFlagged = True
                                    GoTo NextStudent
                                End If
                            End If
                        Next

                        ' A student passing every check gets one flag value. A student flagged
                        ' anywhere above has the field cleared in Data, since the flag lives on
                        ' the copy in _store.
                        If Not StudentFlagged Then
                            StudentRow(StringLookup.GetString(707911572)) = StringLookup.GetString(707910916)
                        Else
                            StudentRow(StringLookup.GetString(707911572)) = String.Empty
                        End If
                        ' StudentFlagged is per student, while StudentsFlagged stays True for the
                        ' rest of the run once any student is flagged.
                        StudentFlagged = False
                    End If
                End If
NextStudent:
                ' Every path to the next student resets StudentFlagged here, including the jump
                ' from the progress loop.
                StudentFlagged = False
                Try
                    ' A progress bar failure is ignored so it cannot abort the pass.
                    UpdateProgressBar(0)
                Catch
                End Try
            Next

            SetStatusMessage(StringLookup.GetString(707910932))
            ' SqlCommandBuilder derives the UPDATE from the student select, so that select has to
            ' return the table's key columns.
            StudentBuilder = New SqlCommandBuilder(StudentAdapter)
            StudentAdapter.UpdateCommand = StudentBuilder.GetUpdateCommand()
            ' Writes every student row changed above in one Update, meaning new levels and flag
            ' values. RowUpdating fires for each of these rows.
            StudentAdapter.Update(Data.Tables(StringLookup.GetString(707898647)))

            ' A second connection and a fresh data set are used, so the settings row is read again
            ' before it is changed.
            SettingsConnection = New SqlConnection(CStr(ConnectionSource))
            SettingsUpdateAdapter = New SqlDataAdapter(StringLookup.GetString(707910982), SettingsConnection)
            PeriodAdapter = New SqlDataAdapter(StringLookup.GetString(707911013), SettingsConnection)
            SettingsData = New BackupDataSet(CStr(GetFilePath))
            SettingsBuilder = New SqlCommandBuilder(SettingsUpdateAdapter)

            MinimumPeriod = 0
            MaximumPeriod = 0
            CurrentPeriod = 0

            SettingsUpdateAdapter.Fill(SettingsData.Tables(StringLookup.GetString(707898510)))
            PeriodAdapter.Fill(SettingsData.Tables(StringLookup.GetString(707895356)))

            ' Scans every period row and keeps the smallest and largest values. Both start at 0,
            ' so the minimum stays 0 unless a value is negative.
            For Each PeriodRow As DataRow In SettingsData.Tables(StringLookup.GetString(707895356)).Rows
                If PeriodRow(StringLookup.GetString(707895641)) <= MinimumPeriod Then
                    MinimumPeriod = CInt(PeriodRow(StringLookup.GetString(707895641)))
                End If
                If PeriodRow(StringLookup.GetString(707895641)) >= MaximumPeriod Then
                    MaximumPeriod = CInt(PeriodRow(StringLookup.GetString(707895641)))
                End If
            Next

            PeriodIndex = -1
            ' The eighth settings row holds the label of the current period, which is converted
            ' back to its number here.
            CurrentPeriod = CInt(SettingsData.FindValue(StringLookup.GetString(707895356), StringLookup.GetString(707889547), StringLookup.GetString(707895641), CStr(SettingsData.Tables(StringLookup.GetString(707898510)).Rows(7)(StringLookup.GetString(707898527)))).Label)
            ' Steps the number forward, wrapping from the maximum to the minimum, until FindValue
            ' finds a period with that number. Example: with values 1, 2 and 4, current 2 moves to
            ' 3, which is not found, then to 4. Current 4 moves to 0, not found, then to 1.
            Do
                If CurrentPeriod < MaximumPeriod Then
                    CurrentPeriod += 1
                Else
                    CurrentPeriod = MinimumPeriod
                End If
                PeriodIndex = CInt(SettingsData.FindValue(StringLookup.GetString(707895356), StringLookup.GetString(707895641), StringLookup.GetString(707889547), CStr(CurrentPeriod)).Ticks)
            Loop While PeriodIndex = -1

            ' The label of the chosen period replaces the stored one, and only the settings table
            ' is written back.
            SettingsData.Tables(StringLookup.GetString(707898510)).Rows(7)(StringLookup.GetString(707898527)) = SettingsData.FindValue(StringLookup.GetString(707895356), StringLookup.GetString(707895641), StringLookup.GetString(707889547), CStr(CurrentPeriod)).Label
            SettingsUpdateAdapter.UpdateCommand = SettingsBuilder.GetUpdateCommand()
            SettingsUpdateAdapter.Update(SettingsData.Tables(StringLookup.GetString(707898510)))

            HighestPeriod = 0
            ' The highest value is taken from the table read here. Starting at 0 means a table
            ' with only non-positive values leaves HighestPeriod at 0.
            For Each PeriodRow As DataRow In SettingsData.Tables(StringLookup.GetString(707917641)).Rows
                PeriodValue = CInt(PeriodRow(StringLookup.GetString(707895641)))
                If PeriodValue > HighestPeriod Then
                    HighestPeriod = PeriodValue
                End If
            Next

            ' Close and End Session is enabled only when the stored label matches the highest period.
            ' Synchronize Record Numbers is enabled when a label is stored and it is not the highest. Both are
            ' disabled when the stored label is empty.
            If SettingsData.Tables(StringLookup.GetString(707898510)).Rows(7)(StringLookup.GetString(707898527)) <> String.Empty Then
                If SettingsData.Tables(StringLookup.GetString(707898510)).Rows(7)(StringLookup.GetString(707898527)) = SettingsData.FindValue(StringLookup.GetString(707895356), StringLookup.GetString(707895641), StringLookup.GetString(707889547), CStr(HighestPeriod)).Label Then
                    CloseAndEndSessionMenuItem.Enabled = True
                    SynchronizeRecordNumbersMenuItem.Enabled = False
                Else
                    CloseAndEndSessionMenuItem.Enabled = False
                    SynchronizeRecordNumbersMenuItem.Enabled = True
                End If
            Else
                CloseAndEndSessionMenuItem.Enabled = False
                SynchronizeRecordNumbersMenuItem.Enabled = False
            End If
        Catch
            ' Any exception from the loop, the saves or the period step ends up here. The UI is
            ' reset and the method returns without showing the exception dialog.
            Dialogs.DisplayInformationMessage(StringLookup.GetString(707910787), 3, 0, False, Windows.Forms.DialogResult.OK)
            ClearStatusMessage()
            ResetProgressBar()
            IsGraduating = False
            BusyState = False
            Return
        End Try

        ' The dialog shown here is modal, so the closing message below appears only after the user
        ' dismisses it.
        If StudentsFlagged Then
            SetStatusMessage(StringLookup.GetString(707910838))
            BusyState = False
            My.Forms.Promote_Exception.ShowDialog()
        End If

        ' Reached whether or not any student was flagged.
        Dialogs.DisplayInformationMessage(StringLookup.GetString(707910905), 3, 0, False, Windows.Forms.DialogResult.OK)
        IsGraduating = False
        ClearStatusMessage()
        ResetProgressBar()
        BusyState = False
    End Sub

    ''' <summary>
    ''' Adds the counted value of each completed progress row to the student's used credits from
    ''' GetCredits. The sum is compared with the threshold looked up for Unit_ID. Level always
    ''' carries the total, except when the threshold lookup fails; then it is 0 and IsActive is
    ''' False.
    ''' </summary>
    Public Function Min_Units_Attained(ByVal Student_ID As String, ByVal Unit_ID As String) As StatusFlags
        Dim ProgressAdapter, UnitAdapter, CreditAdapter As SqlDataAdapter
        Dim Connection As New SqlConnection(CStr(ConnectionSource))
        Dim Data As BackupDataSet
        Dim Status As StatusFlags
        Dim Total As Integer
        Dim Credits As CreditSummary

        ' Student_ID and Unit_ID are embedded as SQL literals with single quotes doubled.
        ProgressAdapter = New SqlDataAdapter(StringLookup.GetString(707910748) & Replace(Student_ID, "'", "''") & StringLookup.GetString(707910561) & Replace(Student_ID, "'", "''") & StringLookup.GetString(707910620), Connection)
        UnitAdapter = New SqlDataAdapter(StringLookup.GetString(707910614) & Replace(Unit_ID, "'", "''") & StringLookup.GetString(707895853), Connection)
        CreditAdapter = New SqlDataAdapter(StringLookup.GetString(707895845), Connection)
        Data = New BackupDataSet(CStr(GetFilePath))
        Total = 0

        ProgressAdapter.Fill(Data.Tables(StringLookup.GetString(707898660)))
        UnitAdapter.Fill(Data.Tables(StringLookup.GetString(707898832)))
        CreditAdapter.Fill(Data.Tables(StringLookup.GetString(707898626)))

        ' Example: completed rows worth 10 and 15 plus Credits.Used of 5 make Total 30. A
        ' threshold of 30 makes the student active, because the test is >=.
        For Each ProgressRow As DataRow In Data.Tables(StringLookup.GetString(707898660)).Rows
            Try
                If ProgressRow(StringLookup.GetString(707919636)) = StringLookup.GetString(707911300) Then
                    ' The value comes from FindValue's Label on the table filled by CreditAdapter.
                    ' A row whose lookup or conversion fails adds nothing and does not stop the
                    ' sum.
                    Total += CInt(Data.FindValue(StringLookup.GetString(707898626), StringLookup.GetString(707897831), StringLookup.GetString(707890751), CStr(ProgressRow(StringLookup.GetString(707897831)))).Label)
                End If
            Catch
            End Try
        Next

        Credits = Nothing
        ' GetCredits gets the raw Student_ID, not a quote-escaped one.
        Credits = GetCredits(Student_ID)
        Total += Credits.Used

        Try
            ' A missing unit or a non-numeric threshold label throws and is caught below.
            If Total >= CInt(Data.FindValue(StringLookup.GetString(707898832), StringLookup.GetString(707895714), StringLookup.GetString(707910425), Unit_ID).Label) Then
                Status.IsActive = True
                Status.Level = Total
            Else
                Status.IsActive = False
                Status.Level = Total
            End If
        Catch
            Status.IsActive = False
            Status.Level = 0
        End Try

        Return Status
    End Function

    ''' <summary>
    ''' Returns True as soon as any returned progress row carries the completed status value.
    ''' Returns False when there are no rows, and also on any exception. A database failure
    ''' therefore looks like an unfinished prerequisite, and EndSession flags the student.
    ''' </summary>
    Private Function HasCompletedPrerequisite(ByVal StudentID As String, ByVal UnitID As String) As Boolean
        Dim Connection As New SqlConnection(CStr(ConnectionSource))
        Dim Adapter As SqlDataAdapter
        Dim Data As BackupDataSet

        ' UnitID and StudentID each appear twice in the query, every time with single quotes
        ' doubled.
        Adapter = New SqlDataAdapter(StringLookup.GetString(707910441) & Replace(UnitID, "'", "''") & StringLookup.GetString(707898343) & Replace(StudentID, "'", "''") & StringLookup.GetString(707910522) & Replace(UnitID, "'", "''") & StringLookup.GetString(707898343) & Replace(StudentID, "'", "''") & StringLookup.GetString(707910313), Connection)
        Data = New BackupDataSet(CStr(GetFilePath))

        Try
            Adapter.Fill(Data.Tables(StringLookup.GetString(707898660)))
            For Each ProgressRow As DataRow In Data.Tables(StringLookup.GetString(707898660)).Rows
                If ProgressRow(StringLookup.GetString(707919636)) = StringLookup.GetString(707911300) Then
                    Return True
                End If
            Next
            Return False
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string, so null fields become empty
    ''' literals. Doubling each single quote keeps the value inside its quoted literal.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal Value As Object) As String
        Return Replace(Convert.ToString(Value), "'", "''")
    End Function

End Class
