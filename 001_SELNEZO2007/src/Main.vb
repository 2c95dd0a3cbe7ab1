' Declares the main window of the program as a partial Windows Forms form: the menu and tool-strip
' controls it owns, the ADO.NET objects (DataSet, SqlDataAdapter, BindingSource) that hold its SQL
' Server data, and the flags and strings that track its state. Construction runs in a fixed order.
' Every field initializer runs first, including the backup store built from GetFilePath and the
' lookup-derived configuration string. Then InitializeComponent runs, and then CreateActionMenu.
' Dispose releases the component container before handing off to the base form, and a Finally
' block makes sure the base call runs even if the container's disposal throws.
#Region "Imports"
Imports System.Data.SqlClient
#End Region



<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "CONTROLS"
    ''' <summary>
    ''' Container for non-control components; it stays Nothing until something assigns it, which is
    ''' why Dispose checks it before calling Dispose on it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field below lets handlers bind through Handles clauses. Assigning a new
    ''' object to such a field detaches those handlers from the old object and attaches them to the
    ''' new one, so a control must be replaced by reassigning its field for its handlers to follow.
    ''' </summary>
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Typed as a SaveFileDialog, so it asks the user for a path to write to rather than one to
    ''' read.
    ''' </summary>
    Friend WithEvents NewFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents UserManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchoolUnitManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageUnitTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MakeInactiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageItemStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubjectManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LevelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPAClassesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Manage_Terms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TermManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndTermToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndSessionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ForceGraduationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewArchivedLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentTestResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StudentExamResultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportBuliderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Combined_Result As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A HelpProvider is a component, not a control, so it attaches help text or help-file topics
    ''' to other controls without appearing in any Controls collection.
    ''' </summary>
    Friend WithEvents MainHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents IndividualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchiveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearArchiveDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompactMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnmarkedSubjectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStudentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExamTermMgtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecurityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GPAClassToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStudentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateSubjectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateTermsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreatSchoolUnitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUnitTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateLevelsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateGradesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStudentSubjectsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndSessionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForceGraduationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordScoreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_License As System.Windows.Forms.ToolStripMenuItem
#End Region

#Region "PRIVATE FIELDS"
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned; calling a String member on it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Private _connectionString As String
    ''' <summary>
    ''' Declared without an initializer, so it starts False like any Boolean field.
    ''' </summary>
    Private _hasChanges As Boolean

    ''' <summary>
    ''' Holds dataset information
    ''' </summary>
    ''' <remarks></remarks>
    Private _childDataSet As DataSet = New DataSet

    ''' <summary>
    ''' Holds data adapter information
    ''' </summary>
    ''' <remarks></remarks>
    Private _childAdapter As SqlDataAdapter = New SqlDataAdapter

    ''' <summary>
    ''' Holds binding information
    ''' </summary>
    ''' <remarks></remarks>
    Private _bindingSource As BindingSource = New BindingSource

    ''' <summary>
    ''' Holds file information
    ''' </summary>
    ''' <remarks></remarks>
    Private _store As New BackupDataSet(CStr(GetFilePath))

    ''' <summary>
    ''' Built as a field initializer, so every form instance constructs its own report engine object
    ''' before InitializeComponent runs, whether or not a report is ever shown.
    ''' </summary>
    Private _reportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument

    ''' <summary>
    ''' Print command variable
    ''' </summary>
    ''' <remarks></remarks>
    Private _printDialog As New PrintDialog

    ''' <summary>
    ''' The explicit False matches the default every Boolean field already has, so removing the
    ''' initializer would not change behaviour.
    ''' </summary>
    Private _isBusy As Boolean = False

    Private _isReady As Boolean = False

    ''' <summary>
    ''' No initializer, so it starts False exactly like the flags above that set False explicitly.
    ''' </summary>
    Private _graduating As Boolean

    ''' <summary>
    ''' Has no initializer, so it holds the default value of UserPermissions until code assigns it.
    ''' </summary>
    Private _permissions As UserPermissions

    ''' <summary>
    ''' These strings have no initializer and start as Nothing. String.IsNullOrEmpty treats Nothing
    ''' and an empty string alike, whereas calling an instance method on Nothing throws.
    ''' </summary>
    Private _currentKey As String
    Private _lastLoginTime As String
    ''' <summary>
    ''' Evaluated once per form instance during construction, before the constructor body runs; if
    ''' the lookup call throws, the form cannot be created at all.
    ''' </summary>
    Private _configValue As String = (StringLookup.jo(707893228))
    Private _backupFilePath As String
    Private _databasePath As String
    ''' <summary>
    ''' Starts False, like the other uninitialized Boolean fields here.
    ''' </summary>
    Private _isPrepared As Boolean

    ''' <summary>
    ''' Holds the current row number under selection
    ''' </summary>
    ''' <remarks></remarks>
    Private _selectedIndex As Integer

    ''' <summary>
    ''' Starts False explicitly; the initializer has the same effect as the Boolean default.
    ''' </summary>
    Private _fatalError As Boolean = False
#End Region

#Region "PROPERTIES"
    ''' <summary>
    ''' Holds the primary navigation binding source
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents MainBinding As BindingSource = New BindingSource

    ''' <summary>
    ''' Holds the primarty data adapter of the form
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents MainAdapter As SqlDataAdapter = New SqlDataAdapter

    ''' <summary>
    ''' Holds main data source
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents MainDataset As DataSet = New DataSet
#End Region

    ''' <summary>
    ''' Both flags start False because neither has an initializer.
    ''' </summary>
    Private _isCanceled As Boolean
    Private _isSaved As Boolean

    ''' <summary>
    ''' The constructor body runs only after all field initializers above have run, so _store,
    ''' _configValue, _reportDocument and the data objects already exist when InitializeComponent
    ''' starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Runs only after InitializeComponent returns, so any WithEvents menu fields that
        ' InitializeComponent assigns already hold their objects when the action menu is built;
        ' swapping these two calls could leave those fields Nothing at that point.
        CreateActionMenu()
    End Sub

    ''' <summary>
    ''' The attribute makes the debugger step over this method by default when Just My Code is
    ''' enabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base form's Dispose runs, releasing the window handle
        ' and child controls, even if disposing the component container throws.
        Try
            ' disposing is False when Dispose is reached from a finalizer, when managed objects
            ' such as the container may already have been finalized. The container is therefore
            ' touched only on the True path, and only when it was actually assigned.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Passes the same flag through so the base Form applies the same split between managed
            ' and unmanaged cleanup.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
