''' <summary>
''' Table, column and message texts used by Import_Manager. The file it imports is the data set that
''' Export_Manager writes, so the tables are the exported ones: the station criteria (master rows,
''' keyed by ID and coded by Project_ID) and the criteria source rows that refer to them.
''' </summary>
Public Module ImportManagerConstants

    ' Tables
    Public Const Master_Details As String = "tbl_Criteria_Values"
    Public Const Master_Details_DBSide As String = "Temp_Table"
    Public Const If_Import As String = "tbl_Criteria_Source"
    Public Const Customer_Table As String = "tbl_Budget_Master"
    Public Const If_Query_Table As String = "tbl_Project_Factors"
    Public Const Tbl_Classification As String = "tbl_Contingency_Factors"
    Public Const GenCord_Table As String = "tbl_Budget_Values"
    Public Const Records_Meta As String = "tbl_Project_History"
    Public Const Tbl_Use As String = "tbl_Project_Value"
    Public Const Tbl_Recycle_Bin As String = "tbl_Wages_Values"
    Public Const Premise_Import As String = "tbl_Image_Master"

    ' Section headings of the overwrite list
    Public Const If_Table As String = "Project Factors"
    Public Const Premise_Table As String = "Contingency Factors"
    Public Const Use_Table As String = "Linked Contingency Factors"

    ' Columns
    Public Const MasterFileID As String = "ID"
    Public Const MasterFileIDImport As String = "ID"
    Public Const DBSide_Field As String = "ID"
    Public Const CodeField As String = "Project_ID"
    Public Const Main_Files_List As String = "Project_ID"
    Public Const If_Key_Field As String = "Project_ID"
    Public Const If_Premise_Field As String = "Factor_ID"
    Public Const LastAmended As String = "Project_RevisionDate"
    Public Const Test_Customer_Field As String = "Project_ID"
    Public Const Test_Customer_Premise As String = "Factor_ID"
    Public Const Test_Property_Premise As String = "Contingency_ID"
    Public Const TableIdentifyingField As String = "Contingency_ID"
    Public Const Premise_Code_Field As String = "Project_ID"
    Public Const Mixed_Property_Premise As String = "Parent_Contingency_ID"
    Public Const If_Identifying_Field As String = "Budget_ID"
    Public Const Use_Field As String = "Project_ID"
    Public Const Location_Search As String = "ID"
    Public Const Description_Search As String = "Project_RevisionDate"

    ' Row filter built as RowText & id & Value_Identifier & id & CodeError (DataTable.Select)
    Public Const RowText As String = "Project_ID = '"
    Public Const Value_Identifier As String = "' OR Project_ID = '"
    Public Const CodeError As String = "'"

    ' SQL
    Public Const dbConnect_Command As String = "SELECT * FROM tbl_Criteria_Values"

    ' Import types and other texts
    Public Const None_Given As String = "(None)"
    Public Const Updated As String = "Updated"
    Public Const NewImport As String = "New"
    Public Const OverwriteTypeUpdated As String = "Updated"
    Public Const OverwriteFileLocation As String = "\Error_File.txt"
    Public Const Separater_Char As String = ", "
    Public Const singleqote As String = "'"
    Public Const db_NoEntry As String = "File not found in the database."
    Public Const ent_Referencing_file_not_used As String = "Referenced record not found or already in the database."

End Module
