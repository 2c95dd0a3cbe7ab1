''' <summary>
''' SQL and message texts used by Grades (the Grades table: Grade_Notation, Upper_Limit, Lower_Limit,
''' Grade_Weight).
''' </summary>
Public Module GradesConstants

    Public Const SQLcgra As String = "SELECT * FROM Grades"
    Public Const SQLcsgr As String = "SELECT Grade_Notation, Upper_Limit, Lower_Limit FROM Grades"
    ' Edit button text while an edit or add is pending
    Public Const EdCancelTxt As String = "Save"
    ' Field type for Main.ValidateField (checked as a number)
    Public Const v_GradeDescriptor As String = "Number"

    Public Const cmsgEndQn As String = "There are unsaved changes. Close without saving?"
    Public Const cmsgfi As String = "You do not have permission to do this."
    Public Const cmsggficli As String = "This range overlaps another grade."
    Public Const cmsggfegs As String = "Unable to read the existing grades."
    Public Const cmsggfsr As String = "Unable to save the grade."
    Public Const cmsggenc As String = "There are no grades to edit."
    Public Const cmsgcdr As String = "Are you sure you want to delete this grade?"
    Public Const cmsgdcfe As String = "Unable to delete the grade."
    Public Const cmsgenc As String = "There are no grades to delete."

End Module
