Imports System.Data.SqlClient
''' <summary>
''' Shows students in a grid with each selected student's subjects, and lets the user mark chosen
''' students with a fixed status value that is saved to the database. On load, a settings row
''' supplies a value that is spliced twice into the student query, and the form closes if that value
''' is missing. Clicking or typing in the student grid refreshes the subject grid through
''' FindSubjects. Btn_Force writes the marker for the selected rows and closes the form. Closing
''' then clears the status of every row not holding either skipped value, bumps a counter column
''' when Main reports graduation, and saves through ExceptionAdapter, whose RowUpdating hook stamps
''' each row.
''' </summary>
Public Class Promote_Exception
    ''' <summary>
    ''' One connection shared by every adapter on the form, including the ones built in
    ''' FindSubjects.
    ''' </summary>
    Dim CN As New SqlConnection(AppHost.Forms.Main.ConnectionSource)
    ''' <summary>
    ''' Declared WithEvents so that its RowUpdating handler at the end of the class runs for each
    ''' row it saves. Both the Force button and the closing handler save the student table through
    ''' it.
    ''' </summary>
    Private WithEvents ExceptionAdapter As New SqlDataAdapter(StringLookup.GetString(707897099), CN)
    Dim AcademicsAdapter As New SqlDataAdapter(StringLookup.GetString(707870680), CN)
    Dim SubjectsAdapter As New SqlDataAdapter(StringLookup.GetString(707897110), CN)
    ''' <summary>
    ''' Holds the settings table and the student table. The grid binds to it unless Main's
    ''' TempDataset already has student rows.
    ''' </summary>
    Dim AcademicsDS As New BackupDataSet(AppHost.Forms.Main.GetFilePath)
    Dim SD_Adapter As New SqlDataAdapter(StringLookup.GetString(707899157), CN)
    ''' <summary>
    ''' Replaced by a table from a new BackupDataSet on every FindSubjects call.
    ''' </summary>
    Dim SubjectsDS As DataTable

    Private Sub Close_Form(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Select.Click
        With DG_Student
            ' On an empty grid there is nothing to select or clear, and the caption stays as it
            ' is.
            If .Rows.Count = 0 Then Return

            ' The button caption doubles as the toggle state.
            If Btn_Select.Text = "Select All" Then
                DG_Student.SelectAll()
                Btn_Select.Text = "Unselect All"
            Else
                Try
                    DG_Student.ClearSelection()
                Catch
                End Try
                Btn_Select.Text = "Select All"
            End If
        End With
    End Sub

    Private Sub Promote_Exception_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Promote_Exception_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When Main reports either flag, the form closes without writing anything back.
        If AppHost.Forms.Main.CheckState Then Exit Sub
        If AppHost.Forms.Main.Fatal Then Exit Sub

        Try
            AppHost.Forms.Main.SetStatusMessage(StringLookup.GetString(707870240))

            ' Loads the current database rows into AcademicsDS before the grid rows are matched
            ' against them.
            ExceptionAdapter.Fill(AcademicsDS.Tables(StringLookup.GetString(707898647)))
            For Each ROW As DataGridViewRow In DG_Student.Rows
                If ROW.IsNewRow Then Continue For
                ' FindRow's Ticks serves as the row index in the student table. VB's And evaluates
                ' both sides, so the lookup runs twice. Rows whose status already holds either
                ' looked-up value, including the marker Btn_Force writes, are left alone. If the
                ' index is invalid, indexing throws and the outer Catch ends the whole pass.
                If AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows( _
                 AcademicsDS.FindRow(StringLookup.GetString(707898647), StringLookup.GetString(707897805), StringLookup.GetString(707897805), ROW.Cells(StringLookup.GetString(707897805)).Value).Ticks)(StringLookup.GetString(707911572)) <> _
                 StringLookup.GetString(707910916) And _
                 AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows( _
                 AcademicsDS.FindRow(StringLookup.GetString(707898647), StringLookup.GetString(707897805), StringLookup.GetString(707897805), ROW.Cells(StringLookup.GetString(707897805)).Value).Ticks)(StringLookup.GetString(707911572)) <> _
                 StringLookup.GetString(707870288) Then
                    Dim tx As Integer = -1, div As Integer = 0
                    If Not ROW.IsNewRow Then
                        ' Refilled so that the index and the values come from the latest database
                        ' state before the row is edited.
                        ExceptionAdapter.Fill(AcademicsDS.Tables(StringLookup.GetString(707898647)))
                        tx = AcademicsDS.FindRow(StringLookup.GetString(707898647), StringLookup.GetString(707897805), StringLookup.GetString(707897805), ROW.Cells(StringLookup.GetString(707897805)).Value).Ticks
                        AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707911572)) = String.Empty
                        If AppHost.Forms.Main.IsGraduating = True Then
                            Try
                                ' For the counter column, a stored 2 becomes 3 and a stored 0
                                ' becomes 1. A value that cannot convert to Integer, such as
                                ' DBNull, falls into the Catch and is set to 1.
                                div = AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707870328))
                                If div <> 0 Then
                                    AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707870328)) = div + 1
                                Else
                                    AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707870328)) = 1
                                End If
                            Catch
                                AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707870328)) = 1
                            End Try
                        End If
                        ' The builder derives the UPDATE from the adapter's select. Saving inside
                        ' the loop writes each student's change before the next row is examined.
                        Dim b As New SqlCommandBuilder(ExceptionAdapter)
                        ExceptionAdapter.UpdateCommand = b.GetUpdateCommand
                        ExceptionAdapter.Update(AcademicsDS.Tables(StringLookup.GetString(707898647)))
                    End If

                End If
                ' Keeps the UI responsive during the per-row database round trips.
                Application.DoEvents()
            Next
        Catch
            ' On failure the status message is cleared but TempDataset is kept. Cancel is not set,
            ' so the form still closes.
            Dialogs.DoMsg(StringLookup.GetString(707869874), 3, 0, False, Windows.Forms.DialogResult.OK)
            AppHost.Forms.Main.ClearStatusMessage()
            Exit Sub
        End Try


        ' Cleared only after a complete pass, so a later Load binds to AcademicsDS.
        AppHost.Forms.Main.TempDataset.Clear()
        AppHost.Forms.Main.ClearStatusMessage()
    End Sub

    Private Sub Promote_Exception_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A missing table throws into the Catch, which has the same effect as a count of zero.
            If AppHost.Forms.Main.TempDataset.Tables(StringLookup.GetString(707898647)).Rows.Count = 0 Then
                DG_Student.DataSource = AcademicsDS
                Me.Text = StringLookup.GetString(707870091)
            Else
                DG_Student.DataSource = AppHost.Forms.Main.TempDataset
            End If
        Catch
            DG_Student.DataSource = AcademicsDS
            Me.Text = StringLookup.GetString(707870091)
        End Try

        SD_Adapter.Fill(AcademicsDS.Tables(StringLookup.GetString(707898510)))

        Dim d As String

        Try
            ' Rows(1) is the second settings row. With fewer than two rows the index throws, d
            ' becomes empty, and the check below closes the form.
            d = AcademicsDS.Tables(StringLookup.GetString(707898510)).Rows(1)(StringLookup.GetString(707898527))
        Catch
            d = String.Empty
        End Try

        If d = String.Empty Or d = StringLookup.GetString(707898539) Then
            Dialogs.DoMsg(StringLookup.GetString(707898531) + Environment.NewLine + StringLookup.GetString(707898612), 3, 0, False, Windows.Forms.DialogResult.OK)
            Me.Close()
            Exit Sub
        End If

        With AcademicsAdapter.SelectCommand
            ' d is placed twice in the select text, so the student rows fetched depend on that
            ' settings value.
            .CommandText = StringLookup.GetString(707870133) + d + StringLookup.GetString(707870010) + d + StringLookup.GetString(707900172)
        End With

        ' Setting DataMember here works for whichever dataset was bound above.
        DG_Student.DataMember = StringLookup.GetString(707898647)

        AcademicsAdapter.Fill(AcademicsDS.Tables(StringLookup.GetString(707898647)))

        ' Fills the subject grid for the row selected after binding.
        FindSubjects()

        ' Each Remove throws if its column is absent, so the first missing column also skips the
        ' removals after it.
        Try
            With DG_Student.Columns
                .Remove(StringLookup.GetString(707919313))
                .Remove(StringLookup.GetString(707919328))
                .Remove(StringLookup.GetString(707887738))
                .Remove(StringLookup.GetString(707895478))
            End With
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DG_Student_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Student.CellClick
        FindSubjects()
    End Sub

    ''' <summary>
    ''' The empty handler stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DG_Student_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DG_Student.DataError

    End Sub

    Private Sub DG_Student_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Student.KeyUp
        FindSubjects()
    End Sub

    ''' <summary>
    ''' Gets the subjects of the first selected student by splicing its key cell into the query
    ''' text, then binds the result to DG_Subjects. With no selected row, SelectedRows(0) throws and
    ''' the Catch leaves DG_Subjects as it was.
    ''' </summary>
    Sub FindSubjects()
        Dim ds As New BackupDataSet(AppHost.Forms.Main.GetFilePath)
        SubjectsDS = ds.Tables(StringLookup.GetString(707898660))
        Try
            SubjectsDS.Rows.Clear()
            Dim ad As New SqlDataAdapter(StringLookup.GetString(707896037) & DG_Student.SelectedRows(0).Cells(StringLookup.GetString(707897805)).Value & StringLookup.GetString(707895853), CN)
            ad.Fill(SubjectsDS)
            DG_Subjects.DataSource = SubjectsDS
            DG_Subjects.Refresh()
        Catch
        End Try
    End Sub

    Private Sub Btn_Force_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Force.Click
        Dim Answer As DialogResult = Windows.Forms.DialogResult.No
        Dim tx As Integer = -1
        ' Answer starts as No, so the method exits unless the dialog call changes it.
        Dialogs.DoMsg(StringLookup.GetString(707870056), 2, 0, True, Answer)

        If Answer = Windows.Forms.DialogResult.No Then Exit Sub

        AppHost.Forms.Main.BusyState = True
        For Each ro As DataGridViewRow In DG_Student.SelectedRows
            If ro.IsNewRow = False Then
                ' A value of -1 means the student key was not found in the student table, and the
                ' row is skipped.
                tx = AcademicsDS.FindRow(StringLookup.GetString(707898647), StringLookup.GetString(707897805), StringLookup.GetString(707897805), ro.Cells(StringLookup.GetString(707897805)).Value).Ticks
                If Not tx = -1 Then
                    ' The closing handler skips this marker, so forced rows keep it after the form
                    ' closes.
                    AcademicsDS.Tables(StringLookup.GetString(707898647)).Rows(tx)(StringLookup.GetString(707911572)) = StringLookup.GetString(707870288)
                End If
            End If
        Next

        Try
            Dim b As New SqlCommandBuilder(ExceptionAdapter)
            ExceptionAdapter.UpdateCommand = b.GetUpdateCommand
            ' All marked rows are saved in one call.
            ExceptionAdapter.Update(AcademicsDS.Tables(StringLookup.GetString(707898647)))
        Catch
            Dialogs.DoMsg(StringLookup.GetString(707869874), 3, 0, False, Windows.Forms.DialogResult.OK)
            AppHost.Forms.Main.BusyState = False
            Exit Sub
        End Try


        Dialogs.DoMsg(StringLookup.GetString(707869703), 3, 0, False, Windows.Forms.DialogResult.OK)
        AppHost.Forms.Main.BusyState = False
        ' Closing runs FormClosing, which then clears the status of the rows not marked here.
        Me.Close()
    End Sub

    Private Sub ExceptionAdapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles ExceptionAdapter.RowUpdating
        ' Runs for every row the adapter saves, in both the Force button and the closing pass.
        AppHost.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

End Class
