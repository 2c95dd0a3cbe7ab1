''' <summary>
''' Filter names, column names, SQL pieces and status texts used by Misc_Reports.
''' DType names shown in the filter lists that LinkTable does not map are column names as they are.
''' </summary>
Public Module MiscReportsConstants

    ' Filter names shown in the lists (LinkTable maps them to the columns below)
    Public Const DType0 As String = "GPA Class"
    Public Const DType1 As String = "Entry Date"
    Public Const DType3 As String = "Surname"
    Public Const DType9 As String = "Student ID"
    Public Const DType11 As String = "Student Level"
    Public Const DType13 As String = "Role"
    Public Const DType14 As String = "Programme"
    Public Const DType15 As String = "Total Marks"
    Public Const DType22 As String = "Graduation Date"
    ' Filter names that are column names as well
    Public Const DType8 As String = "Address"
    Public Const DType10 As String = "Nationality"
    Public Const DType16 As String = "Department"
    Public Const DType17 As String = "Gender"
    Public Const DType28 As String = "Grade"

    ' Columns
    Public Const DType30 As String = "Student_ID"
    Public Const DType33 As String = "Last_Name"
    Public Const DType21 As String = "Entry_Date"
    Public Const DType7 As String = "Graduation_Date"
    Public Const DType6 As String = "Date"
    Public Const DType12 As String = "Student_No"
    Public Const DType18 As String = "Final_Year_GPA"
    Public Const DType19 As String = "CGPA"
    Public Const DType20 As String = "GPA_Class"
    Public Const DType26 As String = "Photo"
    Public Const DType27 As String = "Comment"
    Public Const DType29 As String = "GPA_Grade"
    Public Const DType23 As String = "Module_Code"
    Public Const DType31 As String = "Module_Name"
    Public Const DType32 As String = "Module_Type"

    ' Pieces of the WHERE clause that Generate_Report builds
    Public Const DLOr As String = " WHERE ("
    Public Const AddLO As String = ") AND ("
    Public Const SclB As String = ")"
    Public Const AddDT As String = "'"
    Public Const AddQ As String = "'"
    Public Const DQte As String = "%"

    ' Status and message texts
    Public Const MSD_Mssg As String = "Generating report..."
    Public Const CSRes As String = "Checking search results..."
    Public Const FBLRes As String = "Formatting results..."
    Public Const LFi As String = "Loading filters..."
    Public Const SGPMessage As String = "Calculating GPA for student "
    Public Const SepOfDates As String = " of "
    Public Const NoRes As String = "There are no results to preview. Generate a report first."
    Public Const CPV As String = "Loading preview..."

End Module
