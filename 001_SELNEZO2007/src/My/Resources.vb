Namespace My.Resources

    ''' <summary>
    ''' The numbered resource strings. Their text is not in this repository: each name returns
    ''' itself as its text.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' Code that shows one of these shows the name itself: a message built as "Error " &amp; _9
        ''' reads "Error _9". The numbers are not consecutive, so only the listed names exist; a
        ''' reference to _11, for one, does not compile.
        ''' </summary>
        Friend Const _9 As String = "_9"
        Friend Const _10 As String = "_10"
        Friend Const _14 As String = "_14"
        Friend Const _16 As String = "_16"
        Friend Const _37 As String = "_37"
        Friend Const _44 As String = "_44"
        Friend Const _60 As String = "_60"
        Friend Const _66 As String = "_66"
        Friend Const _72 As String = "_72"
        Friend Const _88 As String = "_88"
        Friend Const _90 As String = "_90"
        Friend Const _102 As String = "_102"
        Friend Const _106 As String = "_106"
        Friend Const _118 As String = "_118"
        Friend Const _119 As String = "_119"
        Friend Const _140 As String = "_140"
        Friend Const _149 As String = "_149"
        Friend Const _151 As String = "_151"
        Friend Const _154 As String = "_154"

    End Module

    ''' <summary>
    ''' The named strings of the restore, backup and trial/licence code (Main.BackupAndRegistration.vb).
    ''' </summary>
    Friend Module Language

        ' Messages
        Friend Const ACCESS_DENIED As String = "Access denied. You do not have permission for this operation."
        ''' <summary>
        ''' In MenuTests, with no database open, the Backup and Restore items are expected to bring
        ''' up ACCESS_DENIED; the restore texts from here on are not what that test checks for.
        ''' </summary>
        Friend Const RESTORE_DATABASE_FROM_DUMP As String = "The database will be restored from a data dump. All current data will be replaced."
        Friend Const PROCEED_PROMPT As String = "Do you want to proceed?"
        Friend Const DATABASE_DUMP_IMPORT As String = "Import Database Dump"
        Friend Const DELETING_OLD_DATA_FROM_DATABASE As String = "Deleting old data from the database..."
        Friend Const ERROR_UPDATING_DATABASE As String = "An error occurred while updating the database."
        Friend Const READING_DATA_DUMP As String = "Reading the data dump..."
        Friend Const CALCULATING_REMAINING_TIME As String = "Calculating remaining time..."
        Friend Const UPDATING_DATABASE_WITH_IMPORTED_DATA As String = "Updating the database with the imported data..."
        Friend Const ABORTING_IMPORT As String = "The import has been aborted."
        Friend Const UNKNOWN_DB_ERROR As String = "An unknown database error occurred."
        Friend Const CREATING_PICTURES As String = "Creating pictures..."
        Friend Const DATABASE_RESTORE_COMPLETED As String = "The database restore is complete. The program will now restart."
        Friend Const STARTING_MAIN_MENU As String = "Starting the main menu..."
        Friend Const ABORT_AUTOMATIC_OPERATION As String = "The automatic operation has been aborted."
        Friend Const COMMENCING_BACKUP As String = "The backup will now start. All open windows will be closed."
        Friend Const BACKUP_ERROR As String = "An error occurred during the backup."

        ' Files: GetDirectory is the database path without its ".mdf"
        Friend Const DATABASE_DUMP_FILTER As String = "Database Dump (*.xml)|*.xml|All files (*.*)|*.*"
        ''' <summary>
        ''' The filter above is in the file-dialog form "label|pattern|label|pattern", offering
        ''' *.xml first and then all files.
        ''' </summary>
        Friend Const COMPRESSED_FILE_EXTENSION As String = ".dmp"
        ''' <summary>
        ''' Unlike COMPRESSED_FILE_EXTENSION and FILE_EXTENSION, this one has no leading dot, so a
        ''' file name joined to it needs its own ".".
        ''' </summary>
        Friend Const NON_COMPRESSED_FILE_EXTENSION As String = "xml"
        ''' <summary>
        ''' The leading backslash lets it be appended straight to a folder path that has no trailing
        ''' separator: "Folder" &amp; DUMP_DIR gives "Folder\Dump".
        ''' </summary>
        Friend Const DUMP_DIR As String = "\Dump"
        Friend Const DATABASE_NAME As String = "_Database"
        Friend Const BACKUP_FILE_PREFIX As String = "_Backup_"
        Friend Const RANDOM_STRING_1 As String = "_"
        Friend Const FILE_EXTENSION As String = ".bak"

        ' Pictures: file paths read from the info table, file bytes written to the blueprint table
        Friend Const BLUEPRINT_TABLE_NAME As String = "tbl_Image_Master"
        ''' <summary>
        ''' These are table and column names in the database, so renaming one there means changing
        ''' the value here, not the constant's name; SQL text built from them breaks otherwise.
        ''' </summary>
        Friend Const INFO_TABLE_NAME As String = "tbl_Criteria_Values"
        Friend Const FILE_PATH_COLUMN_NAME As String = "Image_Data"
        Friend Const BLUEPRINT_DESCRIPTION_COLUMN_NAME As String = "ID"

        ' Registration and evaluation: registry key, value names and stored texts
        Friend Const REGISTEREDTEXTLOCATION1 As String = "HKEY_CURRENT_USER\Software\SELNEZO2007"
        ''' <summary>
        ''' Six value names, "111" to "116", all kept under the one key REGISTEREDTEXTLOCATION1,
        ''' which is written in the full form that begins with the root key's name.
        ''' </summary>
        Friend Const REGISTEREDTEXTKEY1 As String = "111"
        Friend Const REGISTEREDTEXTKEY2 As String = "112"
        Friend Const REGISTEREDTEXTKEY3 As String = "113"
        Friend Const REGISTEREDTEXTKEY4 As String = "114"
        Friend Const REGISTEREDTEXTKEY5 As String = "115"
        Friend Const REGISTEREDTEXTKEY6 As String = "116"
        Friend Const DNSCPWD As String = "<CRYPT_KEY>"
        Friend Const DNSCENCPWD As String = DNSCPWD
        Friend Const EVALDATENOTFOUND As String = "Evaluation date not found"
        ''' <summary>
        ''' "False" is what CStr(False) gives, so a Boolean stored as text and read back compares
        ''' equal to this value.
        ''' </summary>
        Friend Const FALSESTRING1 As String = "False"
        Friend Const EVALUATION_FILE_NAME As String = "\Evaluation.dat"

        ' Registration states and evaluation messages
        Friend Const APPLICATION_REGISTERED As String = "Registered"
        ''' <summary>
        ''' Five registration states; code that compares a stored or shown state has to use these
        ''' exact texts, since a differently worded state matches none of them.
        ''' </summary>
        Friend Const UNREGISTERED As String = "Unregistered"
        Friend Const EVALUATION_COPY As String = "Evaluation Copy"
        Friend Const EVALUATION_EXPIRED As String = "Evaluation Expired"
        Friend Const LICENSE_NOT_ACCEPTED As String = "License Not Accepted"
        Friend Const EVALUATION_MESSAGE_1 As String = "This is an evaluation copy."
        ''' <summary>
        ''' The 90 days is message text only; nothing in this module sets the evaluation period, so
        ''' changing the period means changing this text as well.
        ''' </summary>
        Friend Const EVALUATION_MESSAGE_2 As String = "It may be used for 90 days from today."
        Friend Const EVALUATION_MESSAGE_3 As String = "Please register the product before the evaluation period ends."
        Friend Const EXCEEDED_EVALUATION_COUNT As String = "The evaluation period has been exceeded."

    End Module

End Namespace
