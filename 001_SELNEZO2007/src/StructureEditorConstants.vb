''' <summary>
''' Message texts used by Structure_Editor.
''' </summary>
Public Module StructureEditorConstants

    Public Const Ex_Lock_ErrMsg As String = "You do not have permission to change this record."
    Public Const Ex_Role_WarnMsg As String = "You cannot change or delete the role you are logged in with."
    Public Const Ex_Structure_WarnMsg As String = "This structure level is used by a role."
    ''' <summary>
    ''' The text names both checks, the "Number" test that Get_ValChk_Str asks Main.ValidateField
    ''' for and a duplicate ID, so a single message can cover either failure.
    ''' </summary>
    Public Const Ex_ValChk_WarnMsg As String = "Check that the hierarchy is a number and the ID is not already used."
    Public Const Ex_GenErr_ErrMsg As String = "Unable to read the current role."
    Public Const Ex_GenSQL_ErrMsg As String = "Unable to delete the record from the database."
    ''' <summary>
    ''' Differs from Del_QueMsg below: this one reports that the list is empty, that one asks the
    ''' user to confirm.
    ''' </summary>
    Public Const Ex_NoRec_ErrMsg As String = "There are no records to delete."
    Public Const Del_QueMsg As String = "Are you sure you want to delete this record?"
    ' Field type for Main.ValidateField (checked as a number)
    Public Const Get_ValChk_Str As String = "Number"

End Module
