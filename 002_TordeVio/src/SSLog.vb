' Turns one pending data-adapter row change into an audit record. PerformLog fills a new row of
' the caller's log table with a generated id, the table name, the statement type, the user and the
' time. It then walks every column of the changing row and writes one text line per logged column.
' Updated rows log only columns whose original and current text differ, deleted rows log their
' original values, and rows without an original version log their current values as added. Columns
' whose caption is in ExceptionColumns are written as "Caption: Exception" without their values,
' and the outcome is reported through Errors rather than by throwing.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Text

Public Class SSLog
#Region "Member Variables"

    ''' <summary>
    ''' Holds the outcome of the most recent PerformLog call: HasErrors, Description and the caught
    ''' exception's Message on failure. These are cleared only when a log row was actually added.
    ''' </summary>
    Private LogErrors As SSErrors
    ''' <summary>
    ''' Column captions whose values are masked, compared with each column's Caption by exact,
    ''' case-sensitive string equality. An empty list logs every value in full.
    ''' </summary>
    Private ExceptionCaptions As New List(Of String)

#End Region

#Region "Constructors"

#End Region

#Region "Properties"

    Public ReadOnly Property Errors() As SSErrors
        Get
            Return LogErrors
        End Get
    End Property

    ''' <summary>
    ''' Get hands out the live list and Set stores the caller's list itself, so items added through
    ''' either are seen by the next PerformLog call.
    ''' </summary>
    Public Property ExceptionColumns() As List(Of String)
        Get
            Return Me.ExceptionCaptions
        End Get
        Set(ByVal value As List(Of String))
            Me.ExceptionCaptions = value
        End Set
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' Precondition: LogTable must have LogId, TableName, LogType, UsernameUpdated, DateUpdated,
    ''' RowId and LogEntry columns. RowId comes from the LogId column of UpdatingRow, while the
    ''' logged values come from Data.Row. Nothing is added when no column produced a line, such as
    ''' an update where every value's text is unchanged.
    ''' </summary>
    Public Sub PerformLog(ByVal UpdatingRow As DataRow, ByVal Data As SqlRowUpdatingEventArgs, ByVal Username As String, ByVal TableName As String, ByRef LogTable As DataTable)
        Dim LogRow As DataRow = LogTable.NewRow()

        Dim UpdateBuilder As New StringBuilder


        'Write some log information here.
        Dim Row As DataRow = Data.Row
        ' Stays 0 if the header block throws, so the column loop below is skipped and the method
        ' returns at the LogEntries test with the error still recorded and no row added.
        Dim Index As Integer = 0
        Dim HasErrors As Boolean = False
        Try
            ' A fresh GUID is made on every call, so logging the same change twice yields two
            ' distinct entries.
            LogRow("LogId") = System.Guid.NewGuid()
            LogRow("TableName") = TableName
            LogRow("LogType") = Data.StatementType.ToString()
            LogRow("UsernameUpdated") = Username
            LogRow("DateUpdated") = Now()
            ' Delete and Batch rows get no RowId, so that column keeps whatever default LogTable
            ' gives to new rows.
            If Data.StatementType <> StatementType.Delete And Data.StatementType <> StatementType.Batch Then
                'If we are updating or inserting then there is a valid row in the update row.
                LogRow("RowId") = UpdatingRow("LogId")
            End If

            'If we update something, find our the changed values
            Index = Data.Row.Table.Columns.Count
        Catch ex As Exception
            'An exception here is unlikely.  Right now, not sure what to do with it.
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
        End Try

        ' Builds the LogEntry text. Any failure here, such as reading a row version the row does
        ' not have, returns before the row is added.
        Try
            Dim LogEntries As Boolean = False
            For i As Integer = 0 To Index - 1
                ' Both operands of And are always evaluated. A row with an Original version that
                ' is not being deleted is treated as an update and compared by ToString text, so
                ' DBNull and an empty string both read as "" and count as unchanged. Newly added
                ' rows have no Original version and fall through to the added branch.
                If Row.HasVersion(DataRowVersion.Original) And Data.StatementType <> StatementType.Delete Then
                    'If we insert, the original data is there but not a database value
                    If Row(i, DataRowVersion.Original).ToString() <> Row(i, DataRowVersion.Current).ToString() Then
                        ' A match on any listed caption writes the masked line and exits. The
                        ' value line is written only when the loop reaches the last list entry
                        ' without a match. Example: with captions {"Password","Notes"} and column
                        ' "Name" changed from A to B, "Password" fails at IndexOf 0, then "Notes"
                        ' fails at IndexOf 1 = Count - 1, so "Name: From 'A' to 'B'." is appended.
                        ' If the last caption also occurs earlier in the list, IndexOf returns the
                        ' earlier position and unmatched columns get no line.
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Format(Row.Table.Columns(i).Caption & ": Exception", "Short Date"))
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    ' Values are concatenated as they are, so quotes or line
                                    ' breaks inside a value end up inside the log text.
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": From '" & Row(i, DataRowVersion.Original) & "' to '" & Row(i, DataRowVersion.Current) & "'.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": From '" & Row(i, DataRowVersion.Original) & "' to '" & Row(i, DataRowVersion.Current) & "'.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    End If
                Else
                    ' Deletes log each column's Original value, since a deleted row has no Current
                    ' version to read.
                    If Data.StatementType = StatementType.Delete Then
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": Exception")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Original) & "' deleted.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Original) & "' deleted.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    Else
                        ' Reached for rows without an Original version, so every column's current
                        ' value is logged, not only changed ones.
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": Exception")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Current) & "' added.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Current) & "' added.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    End If
                End If
            Next
            ' The text is cut to its first 1000 characters, so 1200 characters of lines keep only
            ' the first 1000, possibly mid-line. When nothing was appended the method returns
            ' without touching Errors, and a previous call's error state stays visible.
            If LogEntries Then LogRow("LogEntry") = Left(UpdateBuilder.ToString(), 1000) Else Return
        Catch ex As Exception
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
            Return
        End Try
        Try
            ' LogRow stays detached until this Add, which only puts it in the in-memory table. A
            ' constraint or type failure here drops the entry and records the error.
            LogTable.Rows.Add(LogRow)
        Catch ex As Exception
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
            Return
        End Try
        ' Reached only after a row was added, and this is the one place where Errors is reset.
        LogErrors.HasErrors = False
        LogErrors.Description = String.Empty
        LogErrors.Message = String.Empty
    End Sub

    ''' <summary>
    ''' Repeats the SqlClient steps for SQL Server Compact update events, with the same log columns,
    ''' masking and 1000-character limit.
    ''' </summary>
    Public Sub PerformLog(ByVal UpdatingRow As DataRow, ByVal Data As System.Data.SqlServerCe.SqlCeRowUpdatingEventArgs, ByVal Username As String, ByVal TableName As String, ByRef LogTable As DataTable)
        Dim LogRow As DataRow = LogTable.NewRow()

        Dim UpdateBuilder As New StringBuilder


        'Write some log information here.
        Dim Row As DataRow = Data.Row
        Dim Index As Integer = 0
        Dim HasErrors As Boolean = False
        Try
            LogRow("LogId") = System.Guid.NewGuid()
            LogRow("TableName") = TableName
            LogRow("LogType") = Data.StatementType.ToString()
            LogRow("UsernameUpdated") = Username
            LogRow("DateUpdated") = Now()
            If Data.StatementType <> StatementType.Delete And Data.StatementType <> StatementType.Batch Then
                'If we are updating or inserting then there is a valid row in the update row.
                LogRow("RowId") = UpdatingRow("LogId")
            End If

            'If we update something, find our the changed values
            Index = Data.Row.Table.Columns.Count
        Catch ex As Exception
            'An exception here is unlikely.  Right now, not sure what to do with it.
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
            ' A failure while filling the header returns at once here. The result matches the
            ' SqlClient version: no row is added and the error is left recorded.
            Return
        End Try

        Try
            Dim LogEntries As Boolean = False
            For i As Integer = 0 To Index - 1
                ' The branch choice is the same: rows with an Original version that are not
                ' deletes are diffed, deletes log Original values, and anything else logs Current
                ' values as added.
                If Row.HasVersion(DataRowVersion.Original) And Data.StatementType <> StatementType.Delete Then
                    'If we insert, the original data is there but not a database value
                    If Row(i, DataRowVersion.Original).ToString() <> Row(i, DataRowVersion.Current).ToString() Then
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Format(Row.Table.Columns(i).Caption & ": Exception", "Short Date"))
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": From '" & Row(i, DataRowVersion.Original) & "' to '" & Row(i, DataRowVersion.Current) & "'.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": From '" & Row(i, DataRowVersion.Original) & "' to '" & Row(i, DataRowVersion.Current) & "'.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    End If
                Else
                    If Data.StatementType = StatementType.Delete Then
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": Exception")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Original) & "' deleted.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Original) & "' deleted.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    Else
                        If ExceptionCaptions.Count > 0 Then
                            For Each exceptionCheck As String In ExceptionCaptions
                                If Row.Table.Columns(i).Caption = exceptionCheck Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": Exception")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                    Exit For
                                ElseIf ExceptionCaptions.IndexOf(exceptionCheck) = ExceptionCaptions.Count - 1 Then
                                    UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Current) & "' added.")
                                    UpdateBuilder.Append(Environment.NewLine)
                                    LogEntries = True
                                End If
                            Next
                        Else
                            UpdateBuilder.Append(Row.Table.Columns(i).Caption & ": '" & Row(i, DataRowVersion.Current) & "' added.")
                            UpdateBuilder.Append(Environment.NewLine)
                            LogEntries = True
                        End If
                    End If
                End If
            Next
            ' When no line was produced this returns with Errors untouched, exactly as in the
            ' SqlClient version.
            If LogEntries Then LogRow("LogEntry") = Left(UpdateBuilder.ToString(), 1000) Else Return
        Catch ex As Exception
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
            Return
        End Try
        Try
            ' A rejected row, for example through a duplicate key or a wrong value type, is
            ' reported through Errors instead of being thrown.
            LogTable.Rows.Add(LogRow)
        Catch ex As Exception
            LogErrors.HasErrors = True
            LogErrors.Description = "PerformLog() Error."
            LogErrors.Message = ex.Message
            Return
        End Try
        ' Clearing happens only after a successful Add, so callers should read Errors right after
        ' each call.
        LogErrors.HasErrors = False
        LogErrors.Description = String.Empty
        LogErrors.Message = String.Empty
    End Sub


#End Region


#Region "Events"

#End Region
End Class
