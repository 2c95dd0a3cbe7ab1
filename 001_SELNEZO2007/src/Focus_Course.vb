Imports System.Data.SqlClient

Public Class Focus_Course

    ''' <summary>
    ''' Load and OK share this connection. Fill opens and closes it by itself, and OK closes it in
    ''' Finally.
    ''' </summary>
    Private Con As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    Private Courses As New DataTable

    ''' <summary>
    ''' The combo is bound to the CourseID column, so it lists course IDs in ascending order.
    ''' </summary>
    Private Sub Focus_Course_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Adapter As New SqlDataAdapter("SELECT CourseID FROM Course ORDER BY CourseID", Con)
        Adapter.Fill(Courses)
        Cmb_Course.DataSource = Courses
        Cmb_Course.DisplayMember = "CourseID"
    End Sub

    ''' <summary>
    ''' Enrols the student shown in Student_Manager, in that student's year, in the picked course.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' SelectedIndex is -1 when nothing is picked, for example when the Course table is empty.
        ' The dialog then stays open.
        If Cmb_Course.SelectedIndex < 0 Then Exit Sub

        Dim Cmd As New SqlCommand("INSERT INTO Enrollment (StudentID, CourseID, StudentYear) VALUES (@StudentID, @CourseID, @StudentYear)", Con)
        ' The student and year are read as text from Student_Manager's combos, so that form's
        ' current selection decides the inserted row.
        Cmd.Parameters.AddWithValue("@StudentID", My.Forms.Student_Manager.CmbStudentId.Text)
        Cmd.Parameters.AddWithValue("@CourseID", Cmb_Course.Text)
        Cmd.Parameters.AddWithValue("@StudentYear", My.Forms.Student_Manager.CmbYear.Text)
        Try
            Con.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' On any failure, such as a duplicate enrolment the database rejects, the error text
            ' is shown and the dialog stays open.
            MessageDialogs.ShowMessage(ex.Message, 3, 0, False, DialogResult.OK)
            Exit Sub
        Finally
            Con.Close()
        End Try

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
