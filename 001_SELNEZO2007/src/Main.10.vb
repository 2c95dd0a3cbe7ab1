Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when the data set schema cannot be loaded and the program is closing; the child forms
    ''' then close without their unsaved-changes prompts.
    ''' </summary>
    Public Property Fatal() As Boolean
        Get
            Return _fatalError
        End Get
        Set(ByVal value As Boolean)
            _fatalError = value
        End Set
    End Property

    ''' <summary>
    ''' Called from Catch blocks: appends the exception being handled (the Err object holds it while
    ''' a Catch block runs), with the time and the user, to Dump.log in the program folder. A dump
    ''' that cannot be written is left out, so the caller's own error handling goes on.
    ''' </summary>
    Public Sub CreateDump()
        Try
            File.AppendAllText(Path.Combine(Application.StartupPath, "Dump.log"), _
                Now & " " & _currentKey & Environment.NewLine & Convert.ToString(Err.GetException()) & Environment.NewLine & Environment.NewLine)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The message box under the name Main's commands use: text, style 0-3, and optionally the
    ''' x position and whether to ask Yes or No.
    ''' </summary>
    Public Sub AddLog(ByVal Text As String, ByVal Style As Integer, Optional ByVal XPos As Integer = 0, Optional ByVal WantResult As Boolean = False)
        MessageDialogs.ShowMsgBox(Text, Style, XPos, WantResult)
    End Sub

    ''' <summary>
    ''' The program's strings by number; their text is not in this repository (see StringTable).
    ''' </summary>
    Public Function GetXMLValue(ByVal Id As Integer) As String
        Return StringTable.GetString(Id)
    End Function

    ''' <summary>
    ''' Enables End Session when the current term (row 7 of ViableStep) is the last term, End Term
    ''' when it is another one, and neither when no term is current, as SynchronizeRecordNumbers
    ''' does after a change of term.
    ''' </summary>
    Public Sub SetSessionButtons()
        Dim ds As New BackupDataSet(GetFilePath)
        Dim max As Integer = 0
        Dim Current As String = String.Empty
        Try
            Dim da As New SqlDataAdapter("SELECT * FROM ViableStep", CStr(ConnectionSource))
            da.Fill(ds.Tables("ViableStep"))
            da.SelectCommand.CommandText = "SELECT * FROM Step"
            da.Fill(ds.Tables("Step"))
            For Each dr As DataRow In ds.Tables("Step").Rows
                If dr.Item("StepID") > max Then max = dr.Item("StepID")
            Next
            Current = Convert.ToString(ds.Tables("ViableStep").Rows(7).Item("DEFTestID"))
        Catch
            ' No database open: no term is current.
        End Try
        Me.FourteenthMenuItem.Enabled = Current <> String.Empty AndAlso Current = ds.CheckSchedule("Step", "StepID", "TestID", max).Label
        Me.ThirteenthMenuItem.Enabled = Current <> String.Empty AndAlso Not Me.FourteenthMenuItem.Enabled
    End Sub

    ''' <summary>
    ''' The start: the trial and licence check (RegisterApp), once the window is up, so that the
    ''' program can end from it. An evaluation copy or a registered one runs, and a registered one
    ''' needs the registration items no more; anything else (an expired evaluation, a declined
    ''' agreement, an unregistered copy) ends the program.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BeginInvoke(New MethodInvoker(AddressOf CheckRegistration))
    End Sub

    Private Sub CheckRegistration()
        Dim Result As String = RegisterApp()
        If Result = My.Resources.Language.APPLICATION_REGISTERED Then
            ThirtyFirstMenuItem.Enabled = False
            LicenseMenuItem.Enabled = False
        ElseIf Result <> My.Resources.Language.EVALUATION_COPY Then
            If Result <> My.Resources.Language.LICENSE_NOT_ACCEPTED Then MessageDialogs.DisplayError(Result, MessageDialogs.ErrorTypes.Stop)
            If Not Me.IsDisposed Then Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The window does not close while an action is running: as the other forms do, the action is
    ''' asked to stop instead.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If CheckState() Then
            e.Cancel = True
            StopLoop = True
        End If
    End Sub

    ''' <summary>
    ''' Fills every table of the data set from the database table of the same name.
    ''' </summary>
    Public Sub FillAllTables(ByVal Data As DataSet)
        Dim Adapter As New SqlDataAdapter(String.Empty, CStr(ConnectionSource))
        For Each Table As DataTable In Data.Tables
            Adapter.SelectCommand.CommandText = "SELECT * FROM [" & Table.TableName.Replace("]", "]]") & "]"
            Adapter.Fill(Table)
        Next
    End Sub

    ''' <summary>
    ''' Deletes every row of each database table that the data set has a table for, before a
    ''' restore writes the dump's rows in. The emptied tables are left in the data set.
    ''' </summary>
    Public Sub ClearTable(ByVal Data As DataSet)
        Dim Adapter As New SqlDataAdapter(String.Empty, CStr(ConnectionSource))
        For Each Table As DataTable In Data.Tables
            Adapter.SelectCommand.CommandText = "SELECT * FROM [" & Table.TableName.Replace("]", "]]") & "]"
            Adapter.Fill(Table)
            GetAdaptorCommands(Adapter)
            For Each Row As DataRow In Table.Rows
                Row.Delete()
            Next
            Adapter.Update(Table)
        Next
    End Sub

    ''' <summary>
    ''' The reverse of SavePicturetoDB once a restore has written the rows through Adapter: each
    ''' picture held in the blueprint table is written back to the file its info row names, the two
    ''' rows matched by description. A picture that cannot be written is passed over.
    ''' </summary>
    Public Sub CreatePictures(ByVal Adapter As SqlDataAdapter, ByVal Data As SchemaLoadedDataSet)
        Dim Index As Long
        For Each Info As DataRow In Data.Tables(My.Resources.Language.INFO_TABLE_NAME).Rows
            Try
                Index = Data.FindRowByColumn(My.Resources.Language.BLUEPRINT_TABLE_NAME, My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME, _
                    My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME, CStr(Info(My.Resources.Language.BLUEPRINT_DESCRIPTION_COLUMN_NAME))).Ticks
                File.WriteAllBytes(CStr(Info(My.Resources.Language.FILE_PATH_COLUMN_NAME)), _
                    CType(Data.Tables(My.Resources.Language.BLUEPRINT_TABLE_NAME).Rows(CInt(Index))(My.Resources.Language.FILE_PATH_COLUMN_NAME), Byte()))
            Catch
            End Try
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' The total mark of a student in a subject, blended as Score_Input does: the score keeps
    ''' (100 - Subject_Mark)% and the Mark stored for the student and subject adds Subject_Mark%.
    ''' Score 60, Mark 80 and Subject_Mark 25 give 45 + 20 = 65. With no stored row the score
    ''' stands alone.
    ''' </summary>
    Public Function Calc_Mark(ByVal Student_ID As String, ByVal Subject_ID As String, ByVal Enrolled_ID As String, ByVal Score_Type As String, ByVal Score As Single) As Integer
        Dim Adapter As New SqlDataAdapter("SELECT Subject_Mark, Mark FROM Student_Subject WHERE Student_ID = @StudentID AND Subject_ID = @SubjectID", CStr(ConnectionSource))
        Dim Marks As New DataTable
        Adapter.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
        Adapter.SelectCommand.Parameters.AddWithValue("@SubjectID", Subject_ID)
        Adapter.Fill(Marks)
        If Marks.Rows.Count = 0 Then Return CInt(Score)
        Return CInt(Score * (100 - Marks.Rows(0)("Subject_Mark")) / 100 + Marks.Rows(0)("Mark") * Marks.Rows(0)("Subject_Mark") / 100)
    End Function

    ''' <summary>
    ''' Opens the form that activates and deactivates records (Activate_Items) as a child window;
    ''' Student_Subjects calls it from its make-inactive link.
    ''' </summary>
    Public Sub MakeInactiveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        If CheckState() Then Return

        Try
            My.Forms.Activate_Items.MdiParent = Me
            My.Forms.Activate_Items.Show()
        Catch
        End Try
    End Sub

End Class
