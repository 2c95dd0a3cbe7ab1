Partial Public Class Main

    ' Tables and columns of the student, subject, assessment, credits and variables data
    ' (ClearTableRows, GetPrerequisite, CheckLoad, ShowStudentReport, ValidateField).
    Private Const TableStudent As String = "tblStudent"
    Private Const TableSubject As String = "tblSubject"
    Private Const TableAssessment As String = "tblAssessment"
    Private Const TableCredits As String = "tblCredits"
    Private Const TableVariables As String = "tblVariables"
    Private Const StudentID As String = "Student_ID"
    Private Const SubjectID As String = "Subject_ID"
    Private Const SubjectName As String = "Subject_Name"
    Private Const SubjectPrereq As String = "Prerequisite"
    Private Const SubjectCrPts As String = "Credit_Pts"
    ' tblCredits: the level or unit a credit limit applies to, and that limit
    Private Const CreditsLevel As String = "Level"
    Private Const ScheduleSchoolUnit As String = "Max_Credit_Pts"
    ' The same parameter table Test_Results reads (Queries.GET_INST_DATA)
    Private Const VariableValue As String = "PARAMETER_VALUE"
    ' Field type that ValidateField checks as a date
    Private Const VariableDate As String = "Date"

End Class
