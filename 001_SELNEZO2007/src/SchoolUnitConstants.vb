''' <summary>
''' Texts School_Unit_Manager imports. The units are Stbl_Units (Unit_ID, Unit_Name, Parent_ID holding the
''' parent's name, as Main.GetChildUnits reads them); the unit types are Stbl_Unit_Types.
''' </summary>
Public Module Important_String_Tables

    Public Const xSchool_Units As String = "Stbl_Units"
    ' Property the text boxes bind to
    Public Const Binder As String = "Text"
    Public Const SchoolTPluralMessage As String = "school units"

End Module

Public Module Key_String_Tables

    ' Stbl_Units columns
    Public Const Field_ID As String = "Unit_ID"
    Public Const Field_UnitID As String = "Unit_Name"
    Public Const Field_ParentID As String = "Parent_ID"
    Public Const Field_unit_hier As String = "Unit_Hierarchy"
    Public Const FieldTimesPer As String = "Times_Per"
    Public Const FieldMaxCredit As String = "Max_Credit"
    Public Const FieldMinCredit As String = "Min_Credit"
    ' Stbl_Unit_Types column read as the type's hierarchy level
    Public Const Field_UNT_Minimum As String = "Hierarchy"
    Public Const Param_ParentID As String = "@Parent_ID"
    ' Field type for Main.ValidateField (checked as a number)
    Public Const FieldWarning As String = "Number"

End Module

Public Module Main_Connectivity

    Public Const Sql_Statements As String = "SELECT * FROM Stbl_Units"
    Public Const Sql_SchoolUnits_Select As String = "SELECT * FROM Stbl_Units"
    ' Unit types: column 0 id, 1 name, 2 hierarchy level
    Public Const Sql_SchoolUnits_Select_Parent As String = "SELECT Type_ID, Type_Name, Hierarchy FROM Stbl_Unit_Types ORDER BY Hierarchy"
    Public Const Sql_SchoolUnits_Select_New As String = "SELECT Type_ID, Type_Name, Hierarchy FROM Stbl_Unit_Types ORDER BY Hierarchy"
    Public Const Sql_SchoolUnits_Select_All As String = "SELECT Type_Name AS Field1, Type_ID AS Field3, Hierarchy FROM Stbl_Unit_Types ORDER BY Hierarchy"
    ' Possible parents of a unit of hierarchy level @indexer: column 0 shown, column 1 stored in Parent_ID
    Public Const Sql_SchoolUnits_Insert As String = "SELECT Unit_Name, Unit_Name FROM Stbl_Units WHERE Unit_Hierarchy < @indexer ORDER BY Unit_Name"
    Public Const Sql_SchoolUnits_Insert_New As String = "SELECT Unit_Name, Unit_Name FROM Stbl_Units WHERE Unit_Hierarchy < @indexer ORDER BY Unit_Name"
    ' Stored parent of the unit named @Field1
    Public Const Sql_SchoolUnits_Update_Cur As String = "SELECT Parent_ID FROM Stbl_Units WHERE Unit_Name = @Field1"
    Public Const Sql_SchoolUnits_Update As String = "SELECT Parent_ID FROM Stbl_Units WHERE Unit_Name = @Field1"
    ' Units that depend on the unit named @Parent_ID
    Public Const Sql_SchoolUnits_Select_Child As String = "SELECT Unit_Name FROM Stbl_Units WHERE Parent_ID = @Parent_ID"
    ' A unit that carries the name of a unit type
    Public Const Sql_SchoolUnits_Select_Name As String = "SELECT Unit_Name FROM Stbl_Units WHERE Unit_Name IN (SELECT Type_Name FROM Stbl_Unit_Types)"

End Module

''' <summary>
''' School_Unit_Manager imports this module; the permissions it checks come from Main.GetPermissions.
''' </summary>
Public Module Main_Permissions
End Module
