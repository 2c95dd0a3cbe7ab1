''' <summary>
''' Table, column, parameter, SQL and message texts used by Student_Manager.
''' The student rows are Student and Enrollment, the tables Main.TimeStamp and Calc_GPA_Transcript use;
''' the grade bands are Stbl_Grades, the table Main.Calc_Grade reads.
''' </summary>
Public Module StudentManagerConstants

    ' Data set tables
    Public Const MV_Student As String = "Student"
    Public Const MV_Courses As String = "Enrollment"
    Public Const MV_Course_Title As String = "Course_Title"
    Public Const MV_Year_Group As String = "Year_Group"
    Public Const MV_GradeSubject As String = "Stbl_Grades"
    Public Const MV_Modules As String = "Course"

    ' Student columns
    Public Const MV_StudentID As String = "StudentID"
    Public Const MV_Firstname As String = "FirstName"
    Public Const MV_Lastname As String = "LastName"
    Public Const MV_DOB As String = "DOB"
    Public Const MV_Address As String = "Address"
    Public Const MV_Next_Of_Kin As String = "Next_Of_Kin"
    Public Const MV_EntryYear As String = "EntryYear"
    Public Const MV_Graduation_Year As String = "Graduation_Year"
    Public Const MV_Year As String = "StudentYear"
    Public Const MV_Gender As String = "Gender"
    Public Const MV_Photo As String = "Photo"
    Public Const MV_SQL_Memory_Stamp As String = "Photo_Key"
    Public Const MV_SQL_IV As String = "Photo_IV"
    ' A student with a status (inactive, graduated) is locked against edits.
    Public Const MV_CHECK_INOUTSESSION As String = "Status"
    ' The "user:time" stamp that Main.TimeStamp writes and Main.CheckInSession reads.
    Public Const MV_Last_Modified_By As String = "Comment"
    Public Const MV_Modified_On As String = ":"

    ' Columns of the other tables
    Public Const MV_Discipline As String = "Discipline"
    Public Const MV_Group_name As String = "Group_Name"
    Public Const MV_GradeS_ID As String = "Grade_ID"
    Public Const MV_ExpertiseGradeID As String = "EnrollmentID"
    Public Const MV_Module_ID As String = "CourseID"
    Public Const MV_Lowest As String = "Grade_Lowest"
    Public Const MV_Highest As String = "Grade_Highest"
    Public Const MV_Subject_Grade As String = "Grade_Title"

    ' SQL
    Public Const MV_Param_LAstL As String = "@StudentID"
    Public Const sql_SelectStudent As String = "SELECT * FROM Student"
    Public Const Sql_Student As String = "SELECT * FROM Enrollment"
    Public Const Sql_childcou As String = "SELECT * FROM Enrollment WHERE StudentID = @StudentID"
    Public Const Sql_Course_Title As String = "SELECT * FROM Course_Title"
    Public Const Sql_SelectYearGroup As String = "SELECT * FROM Course_Title ORDER BY Discipline"
    Public Const Sql_CourseCodes As String = "SELECT * FROM Year_Group ORDER BY Group_Name"
    Public Const sql_GradeSubject As String = "SELECT * FROM Stbl_Grades WHERE IsActive = 1"
    Public Const Sql_Modules As String = "SELECT * FROM Course"
    ' The caller builds: MV_Child_Module_Other & id & MV_viewtable & id & "')"; any row means the
    ' student has enrollments or credits.
    Public Const MV_Child_Module_Other As String = "SELECT StudentID FROM Enrollment WHERE StudentID = '"
    Public Const MV_viewtable As String = "' OR StudentID IN (SELECT StudentID FROM Stbl_CreditsDone WHERE StudentID = '"

    ' Field type for Main.ValidateField (any type but the date one is checked as a number)
    Public Const MV_Msg_Number As String = "Number"

    ' Texts
    Public Const MV_msg_save_Control As String = "Save Changes"
    Public Const MV_DataNotAvailable As String = "Not available"
    Public Const MV_Msg_UnSaved_Data As String = "There are unsaved changes. Close without saving?"
    Public Const MV_Msg_Unbound_Recs As String = "Unable to load the student records."
    Public Const MV_Msg_Not_Grant_Access As String = "You do not have permission to do this."
    Public Const MV_Msg_No_Dirrectory As String = "Unable to create the photos folder."
    Public Const MV_msg_Update_Error As String = "Unable to save the changes to the database."
    Public Const MV_Msg_No_Empty As String = "There is no student record."
    Public Const MV_Msg_Sure_Delete As String = "Are you sure you want to delete this student?"
    Public Const MV_Msg_New_Rec_Exit As String = "This student ID does not exist. Add a new student?"
    Public Const MV_Msg_Error_Loading_Child As String = "Unable to open the form."
    Public Const MV_Msg_Invalid_Student_Courses As String = "Select a student before enrolling courses."

End Module
