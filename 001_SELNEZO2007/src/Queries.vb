''' <summary>
''' SQL used by Test_Results.
''' </summary>
Public Module Queries

    ' Parameter table; the second row's PARAMETER_VALUE is the current year
    Public Const GET_DEFAULTS As String = "SELECT * FROM tblVariables"
    Public Const GET_INST_DATA As String = "SELECT * FROM tblVariables"
    ' Terms, levels and units for the three lists
    Public Const GET_COURSES As String = "SELECT TermName AS course_name FROM Semesters ORDER BY HeirachyVal"
    Public Const GET_LEVELS As String = "SELECT DISTINCT StudentYear AS level_name FROM Enrollment ORDER BY StudentYear"
    Public Const GET_UNITS As String = "SELECT Unit_Name AS unit_name FROM Stbl_Units ORDER BY Unit_Name"
    ' The caller builds GET_OBJECT_1 & year & GET_OBJECT_2 & year & GET_OBJECT_3: the students of that
    ' year who are enrolled in it, with the result columns it fills in.
    Public Const GET_OBJECT_1 As String = "SELECT StudentID AS [INDEX], '' AS [GRADE POINT], '' AS [GRADE LETTER], '' AS [GRADE COMMENT] FROM Student WHERE StudentYear = '"
    Public Const GET_OBJECT_2 As String = "' AND StudentID IN (SELECT StudentID FROM Enrollment WHERE StudentYear = '"
    Public Const GET_OBJECT_3 As String = "')"
    ' Table the report rows are filled into
    Public Const RESULT_REPORT As String = "Result"

End Module
