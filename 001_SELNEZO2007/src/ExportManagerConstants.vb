''' <summary>
''' Table name and SQL used by Export_Manager.
''' </summary>
Public Module ExportManagerConstants

    ' Station criteria rows (ID, Station_Name, Owner_Name, Project_ID, Image_Data)
    Public Const DesignDataSet_Name As String = "tbl_Criteria_Values"
    ' The caller appends a WHERE clause or a table name to these
    Public Const StationCriteriaSelectCommand As String = "SELECT * FROM tbl_Criteria_Values"
    Public Const DesignDataSet_SelectAll As String = "SELECT * FROM "
    Public Const ProjectCriteriaSelectCommand As String = "SELECT * FROM tbl_Budget_Master"
    Public Const ExportProjectValueSelect As String = "SELECT * FROM tbl_Project_Value"
    Public Const ExportTemporary As String = "SELECT * FROM tbl_Budget_Master"

End Module
