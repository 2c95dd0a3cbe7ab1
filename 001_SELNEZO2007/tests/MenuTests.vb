Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Each menu item and toolbar button of the main window, clicked on a fresh install with no
''' database open, brings up its job's window or runs its action as far as its code goes without one
''' (most windows stop in their construction, which needs the database's tables).
''' </summary>
Public Class MenuTests
    Implements IClassFixture(Of MenuTests.Outcomes)

    ''' <summary>What each item brought up, from one run of each scenario.</summary>
    Public Class Outcomes
        ''' <summary>
        ''' Key is the item's member name or caption, value every outcome seen for it; filled once
        ''' from the three scenario logs, each line read as "key=outcome".
        ''' </summary>
        Public ReadOnly Seen As New Dictionary(Of String, String)
        Public Sub New()
            Dim Fresh As New Install
            ' Each scenario runs once, named by its function, through Fresh.Run; the three logs
            ' are joined with line feeds and split back into lines, empty ones dropped.
            For Each Line As String In (Fresh.Run(GetType(MenuTests), "ClickingEachItem") & vbLf & Fresh.Run(GetType(MenuTests), "ArrangingAndEditing") &
                    vbLf & Fresh.Run(GetType(MenuTests), "UntickingDoNotOverwrite")).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                ' Cut at the first "=", so the outcome may hold "=" but the key may not, and a
                ' line with no "=" fails here; "Cut=text: ; clipboard: cut me" gives key "Cut" and
                ' value "text: ; clipboard: cut me". A key logged twice keeps the later value.
                Seen(Line.Substring(0, Line.IndexOf("="c))) = Line.Substring(Line.IndexOf("="c) + 1)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' As an xUnit class fixture, one Outcomes is built before the first case and shared by all, so
    ''' the scenario runs happen once per class, not once per InlineData.
    ''' </summary>
    Private ReadOnly Run_ As Outcomes

    Public Sub New(ByVal Run_ As Outcomes)
        Me.Run_ = Run_
    End Sub

    ''' <summary>
    ''' Each case names an item and a piece of its outcome; Assert.Contains lets the outcome hold
    ''' more, so " | message: Operation not allowed" passes for "message: Operation not allowed".
    ''' Names with spaces are captions or keys the other two scenarios write.
    ''' </summary>
    <Theory>
    <InlineData("CreateDatabaseMenuItem", "stopped in Main.OnCreateDatabase")>
    <InlineData("CreateDatabaseButton", "stopped in Main.OnCreateDatabase")>
    <InlineData("OpenDatabaseMenuItem", "stopped in Main.OnOpenDatabase")>
    <InlineData("OpenDatabaseButton", "stopped in Main.OnOpenDatabase")>
    <InlineData("ExitProgramButton", "ended")>
    <InlineData("PrintMenuItem", "message: Operation not allowed")>
    <InlineData("BackupDatabaseMenuItem", "message: " & Language.ACCESS_DENIED)>
    <InlineData("RestoreDatabaseMenuItem", "message: " & Language.ACCESS_DENIED)>
    <InlineData("Cut", "text: ; clipboard: cut me")>
    <InlineData("Copy", "text: copy me; clipboard: copy me")>
    <InlineData("Paste", "text: copy me; clipboard: copy me")>
    <InlineData("Cut part", "text: keep ; clipboard: cut")>
    <InlineData("Paste at caret", "text: keep cut")>
    <InlineData("Edit menu", "cut: ; paste: edit me; copy: edit copy")>
    <InlineData("MakeInactiveMenuItem", "Activate_Items")>
    <InlineData("Tile Vertical", "side by side")>
    <InlineData("Tile Horizontal", "one above the other")>
    <InlineData("Cascade", "cascaded")>
    <InlineData("Arrange Icons", "icon back in its row")>
    <InlineData("Close All", "0 windows")>
    <InlineData("Toolbar", "toolbar False, status bar True")>
    <InlineData("Status Bar", "toolbar False, status bar False")>
    <InlineData("SynchronizeRecordNumbersMenuItem", "message: Operation not allowed")>
    <InlineData("CloseAndEndSessionMenuItem", "message: Access Denied! you do not have sufficient privileges")>
    <InlineData("ViewLogMenuItem", "stopped in LogViewer..ctor")>
    <InlineData("OpenLogFileMenuItem", "stopped in LogViewer..ctor")>
    <InlineData("HelpContentsMenuItem", "message: Unable to Launch Help File")>
    <InlineData("OpenHelpFileMenuItem", "message: Unable to Launch Help File")>
    <InlineData("ThirtyEighthMenuItem", "message: Unable to start video.")>
    <InlineData("RestoreMenuItem", "message: Unable to start video.")>
    <InlineData("AboutMenuItem", "SELNEZOAbout")>
    <InlineData("StudentManagerToolStripMenuItem", "stopped in Student_Manager..ctor")>
    <InlineData("CreateStudentSubjectsToolStripMenuItem", "stopped in Student_Subjects..ctor")>
    <InlineData("SubjectManagerToolStripMenuItem", "stopped in Subject_Manager..ctor")>
    <InlineData("GradesToolStripMenuItem", "stopped in Grades..ctor")>
    <InlineData("GPAClassesToolStripMenuItem", "stopped in GPA_Class..ctor")>
    <InlineData("LevelsToolStripMenuItem", "stopped in School_Levels..ctor")>
    <InlineData("SchoolUnitManagerToolStripMenuItem", "stopped in School_Unit_Manager..ctor")>
    <InlineData("ManageUnitTypesToolStripMenuItem", "Unit_Type_Manager")>
    <InlineData("TermManagementToolStripMenuItem", "stopped in Term_Manager..ctor")>
    <InlineData("Structure Editor", "stopped in Structure_Editor..ctor")>
    <InlineData("ManageItemStatusToolStripMenuItem", "Activate_Items")>
    <InlineData("RecordScoreToolStripMenuItem", "stopped in Score_Input..ctor")>
    <InlineData("UserManagerToolStripMenuItem", "stopped in User_Manager..ctor")>
    <InlineData("SecurityToolStripMenuItem", "| Security")>
    <InlineData("GeneralSettingsToolStripMenuItem", "New_Info")>
    <InlineData("StudentTestResultsToolStripMenuItem", "Test_Results")>
    <InlineData("StudentExamResultsToolStripMenuItem", "Test_Results")>
    <InlineData("Mnu_Combined_Result", "Test_Results")>
    <InlineData("ReportBuliderToolStripMenuItem", "Misc_Reports")>
    <InlineData("IndividualToolStripMenuItem", "Individual_transcript")>
    <InlineData("AllToolStripMenuItem", "message: Operation not allowed")>
    <InlineData("SelectedToolStripMenuItem", "Selective_Transcript")>
    <InlineData("ImportToolStripMenuItem", "Import_Manager")>
    <InlineData("Do NOT Overwrite", "message: Error Accessing Table - Cancelling Operation; busy False")>
    <InlineData("ExportDataToolStripMenuItem", "stopped in Export_Manager..ctor")>
    <InlineData("CreateArchiveToolStripMenuItem", "Archive")>
    <InlineData("LoadArchiveToolStripMenuItem", "message: Operation not allowed")>
    <InlineData("Mnu_Properties", "stopped in Main.ShowDatabaseInfo")>
    <InlineData("Clear Table Rows", "message: Access denied")>
    <InlineData("Delete Data Directory", "message: Access denied")>
    <InlineData("Create Restore", "message: Operation not allowed")>
    <InlineData("Admin Tools", "message: Operation not allowed")>
    <InlineData("Maintain Data", "MaintainData")>
    <InlineData("Report Options", "message: Access denied")>
    <InlineData("Course Std", "message: Operation not allowed")>
    <InlineData("Start Dialog", "message: Access Denied! you do not have sufficient privileges")>
    <InlineData("First View", "FirstView")>
    <InlineData("Second View", "SecondView")>
    Public Sub EachItemRunsItsJob(ByVal Item As String, ByVal Expected As String)
        ' Checked first so that an item never clicked fails with its name rather than with a
        ' missing-key exception.
        Assert.True(Run_.Seen.ContainsKey(Item), Item & " was clicked")
        Assert.Contains(Expected, Run_.Seen(Item))
    End Sub

    ''' <summary>The build puts the page that OpenHelpFile opens where its path names it, beside the program.</summary>
    <Fact>
    Public Sub HelpContentsPageStandsBesideTheProgram()
        ' TrimEnd and Replace keep the path usable on Mono: a base folder "/opt/app/" becomes
        ' "/opt/app", and "/opt/app\Documentation\Index.html" becomes
        ' "/opt/app/Documentation/Index.html".
        Dim ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
        Assert.True(File.Exists((ProgramFolder & "\Documentation\Index.html").Replace("\", "/")))
    End Sub

    ''' <summary>The items in the order clicked; Exit comes last, as it ends the program.</summary>
    Private Shared Function Items(ByVal W As Main) As List(Of ToolStripItem)
        ' Named items first, then every leaf of the Action, Reports and Archive menus.
        Dim List As New List(Of ToolStripItem) From {W.CreateDatabaseMenuItem, W.CreateDatabaseButton, W.OpenDatabaseMenuItem, W.OpenDatabaseButton, W.PrintMenuItem,
            W.BackupDatabaseMenuItem, W.RestoreDatabaseMenuItem, W.MakeInactiveMenuItem, W.SynchronizeRecordNumbersMenuItem, W.CloseAndEndSessionMenuItem, W.ViewLogMenuItem,
            W.OpenLogFileMenuItem, W.HelpContentsMenuItem, W.OpenHelpFileMenuItem, W.ThirtyEighthMenuItem, W.RestoreMenuItem, W.AboutMenuItem}
        For Each Item As ToolStripItem In W.ActionToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Concat(
                W.ReportsToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)()).Concat(W.ArchiveMenuItem.DropDownItems.Cast(Of ToolStripItem)())
            ' Separators and other non-menu items, and headers that open a submenu, are skipped.
            If TypeOf Item Is ToolStripMenuItem AndAlso Not CType(Item, ToolStripMenuItem).HasDropDownItems Then List.Add(Item)
        Next
        ' Last on purpose: ClickingEachItem treats the final index as the Exit click and clicks
        ' nothing after it.
        List.Add(W.ExitProgramButton)
        Return List
    End Function

    ''' <summary>The name of the main window's field that holds the item, or else its caption.</summary>
    Private Shared Function Key(ByVal W As Main, ByVal Item As ToolStripItem) As String
        ' Looks for an instance property, public or not and without index parameters, whose value
        ' is this very object (Is compares references), so a menu item and a toolbar button with
        ' the same caption still get different keys.
        Dim Field As PropertyInfo = GetType(Main).GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).FirstOrDefault(
            Function(p) GetType(ToolStripItem).IsAssignableFrom(p.PropertyType) AndAlso p.GetIndexParameters().Length = 0 AndAlso p.GetValue(W) Is Item)
        ' Items held in no such property fall back to their Text, which is why keys such as
        ' "Structure Editor" appear in the test data.
        Return If(Field Is Nothing, Item.Text, Field.Name)
    End Function

    ''' <summary>
    ''' Clicks each item in turn, enabled for the click, and notes what comes up: windows (a message box
    ''' by its text), each closed again, and where the program's code stopped on an exception.
    ''' </summary>
    Public Shared Function ClickingEachItem() As String
        ' State kept across entries of the body below: Queue is built once, Index is the item last
        ' clicked (-1 before any), Came gathers what that click brought up, Idle counts entries
        ' with nothing new, Tried holds windows already described.
        Dim Log As New System.Text.StringBuilder
        Dim Queue As List(Of ToolStripItem) = Nothing
        Dim Index As Integer = -1
        Dim Came As String = String.Empty
        Dim Idle As Integer = 0
        Dim Tried As New HashSet(Of Form)
        ' As .NET's exception dialog lets it, the program goes on after an exception a window's code throws.
        AddHandler Application.ThreadException, Sub(s, e) Came &= " | " & StoppedIn(e.Exception)
        Run(Sub()
                ' Nothing is clicked until the agreement is past, message boxes are closed and the
                ' main window is up; only then is the item list built, once.
                If Queue Is Nothing Then
                    If AcceptingAgreement() Then Exit Sub
                    CloseMessageBoxes()
                    If MainWindow() Is Nothing Then Exit Sub
                    Queue = Items(MainWindow())
                End If
                Dim Window As Main = OpenForm(Of Main)()
                If Window Is Nothing Then Exit Sub
                ' Index on the last item means Exit was clicked: no items follow, and the entry
                ' only counts toward the forced close.
                If Index = Queue.Count - 1 Then
                    ' Exit was clicked: the program ends, or else it is closed here after two seconds.
                    Idle += 1
                    If Idle = 20 Then Window.Close()
                    Exit Sub
                End If
                ' Every window other than the main one is closed at each entry; the first time one
                ' is seen it is also written to Came, so it is logged once.
                Dim Others As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is Main).ToList()
                For Each Other As Form In Others
                    If Tried.Add(Other) Then
                        Came &= " | " & Describe(Other)
                    Else
                        ' A window whose own check keeps it open (an empty field) is closed regardless.
                        AddHandler Other.FormClosing, Sub(s, e) e.Cancel = False
                    End If
                    Other.Close()
                    ' Any closing restarts the quiet count, as more windows may still follow from
                    ' the same click.
                    Idle = 0
                Next
                Idle += 1
                ' The wait before logging: 10 quiet entries while nothing has come, 3 once
                ' something has. Example: a click opens a message box, the next entry closes it
                ' (Idle back to 0), and the third quiet entry after that logs the item. Before the
                ' first click (Index -1) there is no wait.
                If Index >= 0 AndAlso Idle < If(Came = String.Empty, 10, 3) Then Exit Sub
                ' Came begins with " | ", so a line reads e.g. "PrintMenuItem= | message:
                ' Operation not allowed".
                If Index >= 0 Then Log.Append(Key(Window, Queue(Index)) & "=" & Came & vbLf)
                Index += 1
                Came = String.Empty
                Idle = 0
                Dim Item As ToolStripItem = Queue(Index)
                ' Enabled is forced so the click reaches even an item the program has disabled.
                Item.Enabled = True
                ' Posted with BeginInvoke, so this entry returns before the click runs, and an
                ' exception from the click is caught right there and logged as the item's outcome.
                Window.BeginInvoke(New MethodInvoker(
                    Sub()
                        Try
                            Item.PerformClick()
                        Catch ex As Exception
                            Came &= " | " & StoppedIn(ex)
                        End Try
                    End Sub))
            End Sub)
        ' After Run returns: had Exit ended the program, Idle stays below 20 and Exit logs
        ' "ended"; if the forced close at 20 was needed, it logs "still open".
        If Queue IsNot Nothing AndAlso Index = Queue.Count - 1 Then Log.Append("ExitProgramButton=" & If(Idle < 20, "ended", "still open") & vbLf)
        Return Log.ToString()
    End Function

    ''' <summary>
    ''' With two windows of text boxes inside the main window: the Edit items on their text, then the
    ''' View items on their places, the Style items on the bars, and Close All.
    ''' </summary>
    Public Shared Function ArrangingAndEditing() As String
        ' Step_ drives one step per entry; Place reads a child's Location at the moment of the
        ' call, so each check sees where the last click left it.
        Dim Log As New System.Text.StringBuilder
        Dim Children As New List(Of Form)
        Dim Box As New TextBox
        Dim Step_ As Integer = 1
        Dim Place As Func(Of Integer, Point) = Function(i) Children(i).Location
        Run(Sub()
                If AcceptingAgreement() Then Exit Sub
                ' When CloseMessageBoxes returns True the entry stops there, and the step is tried
                ' again on a later entry.
                If CloseMessageBoxes() Then Exit Sub
                Dim W As Main = If(Step_ < 2, MainWindow(), OpenForm(Of Main)())
                If W Is Nothing Then Exit Sub
                ' Raised before the Select, so the first entry that gets this far runs Case 2, and
                ' each later one the next case.
                Step_ += 1
                Select Case Step_
                    Case 2
                        For i As Integer = 0 To 1
                            ' Two 200 by 150 children of the main window, so the View items have
                            ' windows to place and the Edit items a text box to work on.
                            Children.Add(New Form With {.MdiParent = W, .Size = New Size(200, 150)})
                            Children(i).Show()
                        Next
                        Children(1).Controls.Add(Box)
                        Children(1).Activate()
                        ' Activating the second child with Box as its active control puts the
                        ' focus on Box before the Edit items are clicked.
                        Children(1).ActiveControl = Box
                    Case 3
                        Box.Text = "cut me"
                        Box.SelectAll()
                        W.CutMenuItem.PerformClick()
                        Log.Append("Cut=text: " & Box.Text & "; clipboard: " & Clipboard.GetText() & vbLf)
                        Box.Text = "copy me"
                        Box.SelectAll()
                        W.CopyMenuItem.PerformClick()
                        Log.Append("Copy=text: " & Box.Text & "; clipboard: " & Clipboard.GetText() & vbLf)
                        Box.Text = String.Empty
                        W.PasteMenuItem.PerformClick()
                        Log.Append("Paste=text: " & Box.Text & "; clipboard: " & Clipboard.GetText() & vbLf)
                        Box.Text = "keep cut"
                        ' Select(5, 3) marks "cut" in "keep cut"; cutting leaves "keep " and puts
                        ' "cut" on the clipboard, and pasting at the end below restores "keep
                        ' cut".
                        Box.Select(5, 3)
                        W.CutMenuItem.PerformClick()
                        Log.Append("Cut part=text: " & Box.Text & "; clipboard: " & Clipboard.GetText() & vbLf)
                        Box.Select(Box.TextLength, 0)
                        W.PasteMenuItem.PerformClick()
                        Log.Append("Paste at caret=text: " & Box.Text & vbLf)
                    Case 4
                        Box.Text = "edit me"
                        Box.SelectAll()
                        W.EditCutMenuItem.PerformClick()
                        ' Expected: "cut: " (box emptied), then "paste: edit me", then "copy: edit
                        ' copy" from the clipboard.
                        Log.Append("Edit menu=cut: " & Box.Text)
                        W.EditPasteMenuItem.PerformClick()
                        Log.Append("; paste: " & Box.Text)
                        Box.Text = "edit copy"
                        Box.SelectAll()
                        W.EditCopyMenuItem.PerformClick()
                        Log.Append("; copy: " & Clipboard.GetText() & vbLf)
                    Case 5
                        W.TileVerticalMenuItem.PerformClick()
                        ' A check that fails logs both locations instead of the phrase, so the
                        ' test output shows where the children ended up.
                        Log.Append("Tile Vertical=" & If(Place(0).Y = Place(1).Y AndAlso Place(0).X <> Place(1).X, "side by side", Place(0).ToString() & Place(1).ToString()) & vbLf)
                        W.TileHorizontalMenuItem.PerformClick()
                        Log.Append("Tile Horizontal=" & If(Place(0).X = Place(1).X AndAlso Place(0).Y <> Place(1).Y, "one above the other", Place(0).ToString() & Place(1).ToString()) & vbLf)
                        W.CascadeMenuItem.PerformClick()
                        Log.Append("Cascade=" & If(Place(0).X <> Place(1).X AndAlso Place(0).Y <> Place(1).Y, "cascaded", Place(0).ToString() & Place(1).ToString()) & vbLf)
                        ' Minimized here so that the next step's Arrange Icons has icons to
                        ' arrange.
                        For Each Child As Form In Children
                            Child.WindowState = FormWindowState.Minimized
                        Next
                    Case 6
                        ' Mono keeps a minimized window's place as its window manager's IconicBounds: one is moved out of the row.
                        Dim Manager As Object = GetType(Form).GetField("window_manager", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Children(0))
                        Dim Icon As PropertyInfo = Manager.GetType().GetProperty("IconicBounds", BindingFlags.Instance Or BindingFlags.NonPublic)
                        ' A Y of 100 is away from the icon row; Arrange Icons is judged by that Y
                        ' changing.
                        Icon.SetValue(Manager, New Rectangle(300, 100, 160, 20))
                        W.ArrangeIconsMenuItem.PerformClick()
                        Log.Append("Arrange Icons=" & If(CType(Icon.GetValue(Manager), Rectangle).Y <> 100, "icon back in its row", Icon.GetValue(Manager).ToString()) & vbLf)
                        W.CloseAllMenuItem.PerformClick()
                    Case 7
                        ' Expected: 0 windows; the first toggle hides the toolbar only, the second
                        ' then hides the status bar, giving "False" for both.
                        Log.Append("Close All=" & W.MdiChildren.Length & " windows" & vbLf)
                        W.ToggleToolbarMenuItem.PerformClick()
                        Log.Append("Toolbar=toolbar " & W.MainToolStrip.Visible & ", status bar " & W.StatusStrip.Visible & vbLf)
                        W.ToggleStatusBarMenuItem.PerformClick()
                        Log.Append("Status Bar=toolbar " & W.MainToolStrip.Visible & ", status bar " & W.StatusStrip.Visible & vbLf)
                        W.Close()
                End Select
            End Sub)
        Return Log.ToString()
    End Function

    ''' <summary>
    ''' On the Import window: ticking Do NOT Overwrite, then unticking it, which checks the import against
    ''' the database's table; with no database that check fails.
    ''' </summary>
    Public Shared Function UntickingDoNotOverwrite() As String
        ' Came gets the first message shown after the untick, Seen the final outcome once
        ' recorded, Sent marks that the tick and untick have been started.
        Dim Came As String = String.Empty
        Dim Seen As String = Nothing
        Dim Sent As Boolean = False
        Run(Sub()
                If AcceptingAgreement() Then Exit Sub
                Dim W As Main = OpenForm(Of Main)()
                Dim Import As Import_Manager = OpenForm(Of Import_Manager)()
                Dim Box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If Box IsNot Nothing Then
                    ' Only a box seen after Sent and before Seen is set is recorded; others, such
                    ' as one at start-up, are just closed.
                    If Sent AndAlso Seen Is Nothing Then Came &= Describe(Box)
                    Box.Close()
                ElseIf Seen IsNot Nothing Then
                    ' A busy program refuses to close: the flag is cleared so that this run ends.
                    W.BusyState = False
                    W.Close()
                ElseIf Came <> String.Empty Then
                    ' Recorded on the first quiet entry after the message, with the busy flag as
                    ' it stands then; the test expects "busy False".
                    Seen = Came & "; busy " & W.BusyState
                ElseIf Import IsNot Nothing AndAlso Not Sent Then
                    Sent = True
                    ' As a click does (Mono raises CheckStateChanged for CheckState, not for Checked).
                    Import.OverwriteCheck.CheckState = CheckState.Checked
                    W.BeginInvoke(New MethodInvoker(
                        Sub()
                            Try
                                Import.OverwriteCheck.CheckState = CheckState.Unchecked
                            Catch ex As Exception
                                Came &= StoppedIn(ex)
                            End Try
                        End Sub))
                ElseIf MainWindow() IsNot Nothing Then
                    ' With no Import window open yet, the scenario opens it through its menu item.
                    W.ImportToolStripMenuItem.PerformClick()
                End If
            End Sub)
        Return "Do NOT Overwrite=" & Seen & vbLf
    End Function

    ''' <summary>Where in the program's own code an exception stopped it, and which exception.</summary>
    Private Shared Function StoppedIn(ByVal Ex As Exception) As String
        ' Walks to the innermost exception, so a wrapper such as a TargetInvocationException does
        ' not hide the one that stopped the code.
        Do While Ex.InnerException IsNot Nothing
            Ex = Ex.InnerException
        Loop
        ' The first frame, innermost first, whose method belongs to the program's own assembly
        ' (Main's); framework frames are passed over, and "?" is used when none matches.
        Dim Method As MethodBase = New StackTrace(Ex).GetFrames().Select(Function(f) f.GetMethod()).FirstOrDefault(
            Function(m) m IsNot Nothing AndAlso m.DeclaringType IsNot Nothing AndAlso m.DeclaringType.Assembly Is GetType(Main).Assembly)
        ' A constructor's name is ".ctor", so a window that failed while being built reads
        ' "stopped in Student_Manager..ctor" with two dots, then the exception's type name.
        Return "stopped in " & If(Method Is Nothing, "?", Method.DeclaringType.Name & "." & Method.Name) & " (" & Ex.GetType().Name & ")"
    End Function

    ''' <summary>
    ''' Any window but Mono's message box is described by its type name, e.g. "Misc_Reports"; a
    ''' message box by its text from the private msgbox_text field, with CR removed and LF turned
    ''' into a space, so "a\r\nb" becomes "a b".
    ''' </summary>
    Private Shared Function Describe(ByVal Window As Form) As String
        If Window.GetType().Name <> "MessageBoxForm" Then Return Window.GetType().Name
        Return "message: " & CStr(Window.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Window)).Replace(vbCr, "").Replace(vbLf, " ")
    End Function

End Class
