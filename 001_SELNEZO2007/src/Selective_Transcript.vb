Imports System.Collections.Generic
Imports System.Data.SqlClient

''' <summary>
''' Lists the Student_ID values from TShell, copies the rows of the selected students into a
''' separate data set, then opens a transcript window for them.
''' </summary>
Public Class Selective_Transcript
    Inherits System.Windows.Forms.Form

    Private SQLConn As SqlClient.SqlConnection
    Private SQLAdapter As SqlClient.SqlDataAdapter
    Private DSet1 As BackupDataSet

    Public Sub New()

        SQLConn = New SqlConnection(Main2.ConnectionSource)
        SQLAdapter = New SqlDataAdapter("select * from TShell", SQLConn)
        DSet1 = New BackupDataSet(Main2.GetFilePath)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Selective_Transcript_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Once disposed, this instance cannot be shown again, so each use needs a new form.
        Me.Dispose()
    End Sub

    Private Sub Selective_Transcript_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'check to see if there is a stop loop for a function in progress
        If Main2.CheckState = True Then

            'there is a loop in progress so initiate a stop loop signal
            Dialogs.ShowMessage("Stopping Function", 3, 0, False, System.Windows.Forms.DialogResult.OK)
            ' The close is not cancelled; the flag is picked up by the stop check inside the
            ' generate loop.
            Main2.StopLoop = True
            Exit Sub
        End If
    End Sub

    Private Sub Selective_Transcript_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load


        Dim Query As DataRow
        ' The data set comes from the constructor, and Load runs once per instance, so the list is
        ' filled only once.
        SQLAdapter.Fill(DSet1.Tables("TShell"))
        With Lst_Student_ID.Items
            .Clear()
            For Each Query In DSet1.Tables("TShell").Rows
                .Add(Query.Item("Student_ID"))
            Next
        End With

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Generate.Click

        'check to see if the function is allowed to run
        If Main2.CheckState = True Then

            'a function is already running so leave and ignore subsequent requests for a function
            Exit Sub
        End If

        ' -1 is the not-found value tested after each ReturnRow call.
        Dim Query_Counter As Integer = -1
        Dim Catcher As String = String.Empty
        Dim Temp_Transcript As Student_Transcript
        Dim Not_Full As Boolean = False

        'first create a list of students that are required to generate the transcript
        Dim List_Of_Students As New List(Of String)

        'next prepare some objects to assist in getting the records together
        Dim SQLAdapter As SqlDataAdapter = New SqlDataAdapter("Select * From Student", SQLConn)
        ' The copied rows go into this data set, so DSet1 keeps its own TShell rows untouched.
        Dim TempDSet As BackupDataSet = New BackupDataSet(Main2.GetFilePath)
        SQLAdapter.Fill(TempDSet.Tables("Student"))

        'the progress bar to be 0 to the number of rows to be moved
        Main2.SetStatusMessage("Preparing Files for Download")
        ' The maximum is the number of selected IDs, advanced by one step per ID.
        Main2.InitialiseProgressBar(Lst_Student_ID.SelectedItems.Count, 0, 1)

        'set the busy state to be true so that subsequent requets are blocked
        Main2.BusyState = True

        For Each Student_ID_Selection As String In Me.Lst_Student_ID.SelectedItems

            'First set up the query searching routine 
            Query_Counter = DSet1.ReturnRow("TShell", "Student_ID", "Student_ID", Student_ID_Selection).Ticks

            'second ensure the Query returns something or else quit
            If Query_Counter <> -1 Then

                'if the TShell file contains the student profile to be copied then go to it, since the load file is correct
                'copy this matching record and send it to the Database file
                TempDSet.Tables("TShell").ImportRow(DSet1.Tables("TShell").Rows(Query_Counter))
                ' Only IDs found in TShell reach the transcript; other selections are dropped
                ' without notice.
                List_Of_Students.Add(Student_ID_Selection)
            End If

            'confirm the load file is up to date 
            If DSet1.Tables("TShell").Rows.Item(Query_Counter).Item("LoadDate") <> TempDSet.Tables("Student").Rows(1).Item("LoadDate") Then
                ' One mismatched LoadDate is enough, and the warning appears once, after the loop.
                Not_Full = True
            End If

            'check for a stop loop command
            If Main2.StopLoop = True Then

                'Stop the looping by dumping out of the loop
                Main2.ClearStatusMessage()
                ' Clear both flags on abort, or later Generate clicks stay blocked or stop at
                ' once; no transcript opens.
                Main2.BusyState = False
                Main2.StopLoop = False

                'reset the progress bar position
                Main2.ResetProgressBar()

                Exit Sub
            End If

            'now that the procedure is complete update the progress bar
            Main2.UpdateProgressBar(0)
        Next

        ' The warning does not stop the transcript from opening.
        If Not_Full Then
            'the last function was to see if the load file is updated, post a message to the user if the load file is out of date.
            Dialogs.ShowMessage("The loadfile is out of date. Please update loadfile for correct Transcript generation.", 3, 0, False, System.Windows.Forms.DialogResult.OK)
        End If

        'create a new transcript
        Temp_Transcript = New Student_Transcript
        Temp_Transcript.MdiParent = Main2
        Temp_Transcript.StudentIDs = List_Of_Students

        'show the new transcript
        Temp_Transcript.Show()

        'clear the status bar
        Main2.ClearStatusMessage()

        'reset the progress bar position
        Main2.ResetProgressBar()

        'close this form
        Me.Close()

        'release the busy state
        Main2.BusyState = False
    End Sub

End Class
