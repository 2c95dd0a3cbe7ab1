Option Explicit On
Imports System.Data.SqlClient

Imports System.IO
Imports System.Security.Cryptography
Public Class Student_Manager

    ''' <summary>
    ''' Every form-level adapter below shares this connection, which is built from the main form's
    ''' connection source. When the connection is closed, SqlDataAdapter.Fill and Update open it and
    ''' close it again around each call.
    ''' </summary>
    Private SELNEZO_Connection As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    ''' <summary>
    ''' This adapter reads and writes the student table. It is declared WithEvents so that the
    ''' RowUpdating and RowUpdated handlers below can stamp each row and toggle Save_Event_Focus.
    ''' Its update commands are set on load through the main form's GetAdaptorCommands.
    ''' </summary>
    Private WithEvents SELNEZO_Adapter As New SqlDataAdapter(sql_SelectStudent, SELNEZO_Connection)
    ''' <summary>
    ''' This adapter fills MV_Courses for one student. At load its select command is replaced by a
    ''' Sql_childcou command that carries StudentID_Param. From then on, each refresh only sets that
    ''' parameter's Value before calling Fill.
    ''' </summary>
    Private WithEvents SELNEZO_Adapter3 As New SqlDataAdapter(Sql_Student, SELNEZO_Connection)
    ''' <summary>
    ''' This adapter fills the course-title list behind CmbDiscipline. Child_Add and Child_Save
    ''' switch its command text between Sql_SelectYearGroup and Sql_Course_Title. PositionChanged
    ''' refills it with whichever text was set last.
    ''' </summary>
    Private SELNEZO_Adapter5 As New SqlDataAdapter(Sql_Course_Title, SELNEZO_Connection)

    ''' <summary>
    ''' This one dataset holds every table the form binds to. Its FindRow helper maps a key value to
    ''' a row index, returned in Ticks. The code here treats -1, or any negative value, as not
    ''' found.
    ''' </summary>
    Private SELNEZO_DataSet As New SchemaLoadedDataSet(CStr(My.Forms.Main.GetFilePath))

    'Binding Source and Navigator
    Private WithEvents SELNEZO_Bind As New BindingSource(SELNEZO_DataSet, MV_Student)
    ''' <summary>
    ''' This binding source feeds CmbDiscipline's drop-down list from MV_Course_Title.
    ''' </summary>
    Private SELNEZO_Bind2 As New BindingSource(SELNEZO_DataSet, MV_Course_Title)
    ''' <summary>
    ''' This adapter refills the year-group lookup table on load and again each time the form is
    ''' activated.
    ''' </summary>
    Private SELNEZO_Adapter4 As New SqlDataAdapter(Sql_CourseCodes, SELNEZO_Connection)
    ''' <summary>
    ''' This binding source supplies the CmbYear list. The student's own MV_Year value is bound
    ''' separately to the combo's Tag.
    ''' </summary>
    Private SELNEZO_Bind3 As New BindingSource(SELNEZO_DataSet, MV_Year_Group)
    ''' <summary>
    ''' This binding source over MV_Courses feeds GridStudents, so the grid always shows the rows
    ''' last filled by SELNEZO_Adapter3.
    ''' </summary>
    Private SELNEZO_Bind4 As New BindingSource(SELNEZO_DataSet, MV_Courses)
    ''' <summary>
    ''' The navigator drives SELNEZO_Bind. Moving it changes the position and so raises
    ''' SELNEZO_Bind_PositionChanged.
    ''' </summary>
    Private Binding_Navigator As New BindingNavigator(SELNEZO_Bind)

    ''' <summary>
    ''' This flag is set when a picture is chosen by double-click. On the next save Child_Save
    ''' encrypts that picture, stores its path, key and IV in the row, and then clears the flag.
    ''' </summary>
    Private New_Record_On_Screen As Boolean = False '// Temporarily holds information about the new record entry
    ''' <summary>
    ''' This flag is true while a save is running or while changes() is repositioning. changes()
    ''' calls ResetCurrentItem only when the flag is false.
    ''' </summary>
    Private Record_Created As Boolean = False
    ''' <summary>
    ''' Confirm_Loss stores an unmatched student ID here. Child_Add copies it into CmbStudentId
    ''' after AddNew and then empties it.
    ''' </summary>
    Private Control_To_Move_Back_To As String = String.Empty
    ''' <summary>
    ''' This flag is true between the student adapter's RowUpdating and RowUpdated events. changes()
    ''' ignores selection changes while it is set.
    ''' </summary>
    Private Save_Event_Focus As Boolean = False
    ''' <summary>
    ''' The permission set is read once in Load. Child_Add, Child_Save and the delete handler check
    ''' it.
    ''' </summary>
    Private MV_Permissions As Main.UserPermissions
    ''' <summary>
    ''' The courses select command shares this single parameter object. Callers only change its
    ''' Value before calling Fill.
    ''' </summary>
    Dim StudentID_Param As New System.Data.SqlClient.SqlParameter(MV_Param_LAstL, System.Data.SqlDbType.NChar)
    ''' <summary>
    ''' The grade bands filled here are scanned by Grade_Subject to turn a weighted mark into a
    ''' grade.
    ''' </summary>
    Private SELNEZO_Adapter6 As New SqlDataAdapter(sql_GradeSubject, SELNEZO_Connection)
    ''' <summary>
    ''' The modules table filled here supplies the weight that Grade_Subject looks up for the
    ''' selected grid row.
    ''' </summary>
    Private SELNEZO_Adapter7 As New SqlDataAdapter(Sql_Modules, SELNEZO_Connection)

    ''' <summary>
    ''' Each time focus returns, this handler hands this form's adapter, dataset and binding source
    ''' back to the main form so its menu commands act on this child. It then refreshes the lookups
    ''' and the current student's courses, and recomputes the grade label.
    ''' </summary>
    Private Sub Student_Manager_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' The year text is kept here because refilling MV_Year_Group, the list source of CmbYear,
        ' can reset the combo's text. It is restored right after the fill.
        Dim Year As String = CmbYear.Text

        My.Forms.Main.MakeInactiveMenuItem.Enabled = True
        My.Forms.Main.GetChildAdapter = SELNEZO_Adapter
        My.Forms.Main.GetChildDataSet = SELNEZO_DataSet

        My.Forms.Main.GetChildBind = SELNEZO_Bind

        ' The table is cleared before Fill so that rows from the previous activation are not kept
        ' alongside the new ones.
        SELNEZO_DataSet.Tables(MV_Year_Group).Clear()
        SELNEZO_Adapter4.Fill(SELNEZO_DataSet.Tables(MV_Year_Group))

        CmbYear.Text = Year

        '//Filling the data sets
        SELNEZO_DataSet.Tables(MV_Courses).Clear()
        ' The parameter takes the displayed student ID, so the courses reloaded here belong to
        ' whichever student is currently selected.
        StudentID_Param.Value = CmbStudentId.Text
        SELNEZO_Adapter3.Fill(SELNEZO_DataSet.Tables(MV_Courses))

        ' The grade bands and modules are reloaded so that Grade_Subject, called next, works on
        ' current data.
        SELNEZO_Adapter6.Fill(SELNEZO_DataSet.Tables(MV_GradeSubject))
        SELNEZO_Adapter7.Fill(SELNEZO_DataSet.Tables(MV_Modules))
        Grade_Subject()

        ' Columns.Remove throws when a column is already gone, for example after Load or an
        ' earlier activation. The empty Catch absorbs that throw, so repeated activations are
        ' harmless.
        Try
            GridStudents.Columns.Remove(MV_Last_Modified_By)
            GridStudents.Columns.Remove(MV_GradeS_ID)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On FormClosed the instance is disposed, so the next access through My.Forms builds a fresh
    ''' form.
    ''' </summary>
    Private Overloads Sub Child_Disposed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Overloads Sub Child_formclosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' When the main form reports a fatal state, the form closes without asking about unsaved
        ' changes.
        If My.Forms.Main.Fatal Then Exit Sub

        Dim perform_childload As DialogResult = DialogResult.No

        Me.Focus()

        ' The prompt appears only when BtnEdit carries this literal text. Answering No cancels the
        ' close; any other answer lets the form close and drops the pending edits.
        If BtnEdit.Text = "Save Changes" Then '// Check if there is unsaved data
            MessageDialogs.DisplayMessage(MV_Msg_UnSaved_Data, 1, 0, True, perform_childload)
            If perform_childload = Windows.Forms.DialogResult.No Then e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Load hides the navigator's add and delete buttons, binds every field to the student binding
    ''' source, and fills the lookup tables. It then builds the per-student courses command and sets
    ''' the edit buttons from the student's session column.
    ''' </summary>
    Private Sub Student_Manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '//get records from the dataset
        Binding_Navigator.AddNewItem.Visible = False
        ' Hiding these buttons leaves BtnAdd and BtnDelete, with their permission checks, as the
        ' only way to create or remove students.
        Binding_Navigator.DeleteItem.Visible = False

        '//Get the Data Adaptors
        My.Forms.Main.GetAdaptorCommands(SELNEZO_Adapter)

        ' This permission set is reused by Child_Add, Child_Save and the delete handler.
        MV_Permissions = My.Forms.Main.GetPermissions

        Try

            Binding_Navigator.Dock = DockStyle.Top
            Me.Controls.Add(Binding_Navigator)

            ' The ID combo lists the student rows themselves. Picking an entry therefore raises
            ' SelectedValueChanged, and changes() moves the binding position.
            CmbStudentId.DataSource = SELNEZO_Bind
            CmbStudentId.DisplayMember = MV_StudentID

            ' The fields bind their Tag, not their Text or Value. For this reason Child_Save reads
            ' the displayed gender, date of birth, discipline and year and writes them back
            ' explicitly through InsertIntoBindingsource.
            CmbStudentId.DataBindings.Add("Tag", SELNEZO_Bind, MV_StudentID)
            TxtFirstName.DataBindings.Add("Tag", SELNEZO_Bind, MV_Firstname)
            TxtLastName.DataBindings.Add("Tag", SELNEZO_Bind, MV_Lastname)
            DpDob.DataBindings.Add("Tag", SELNEZO_Bind, MV_DOB)
            TxtAddress.DataBindings.Add("Tag", SELNEZO_Bind, MV_Address)
            TxtNextOfKin.DataBindings.Add("Tag", SELNEZO_Bind, MV_Next_Of_Kin)
            TxtEntryYear.DataBindings.Add("Tag", SELNEZO_Bind, MV_EntryYear)
            TxtGraduationYear.DataBindings.Add("Tag", SELNEZO_Bind, MV_Graduation_Year)
            CmbYear.DataBindings.Add("Tag", SELNEZO_Bind, MV_Year)
            TxtTgp.DataBindings.Add("Tag", SELNEZO_Bind, "")
            TxtTUnits.DataBindings.Add("Tag", SELNEZO_Bind, "")
            ' CmbYear's list comes from the year groups, while its Tag stays bound to the
            ' student's MV_Year column.
            CmbYear.DataSource = SELNEZO_Bind3
            CmbYear.DisplayMember = MV_Group_name
            CmbDiscipline.DataSource = SELNEZO_Bind2
            CmbDiscipline.DisplayMember = MV_Discipline
            ' The discipline combo's Tag follows the student's Year_Group column. Child_Save
            ' compares that column with the displayed discipline text.
            CmbDiscipline.DataBindings.Add("Tag", SELNEZO_Bind, "Year_Group")
            ' The grid shows the course rows of the current student only, as loaded through
            ' StudentID_Param.
            GridStudents.DataSource = SELNEZO_Bind4

            CmbSex.DataBindings.Add("Tag", SELNEZO_Bind, MV_Gender)
            With CmbSex.Items
                .Add("")
                .Add("")
            End With

            '//For this form we first have to fill these tables
            Try

                ' If any fill fails, the form shows an error, clears the whole dataset and leaves
                ' Load early. The courses command and the button-state logic below are then never
                ' set up.
                SELNEZO_Adapter.Fill(SELNEZO_DataSet.Tables(MV_Student))
                SELNEZO_Adapter5.Fill(SELNEZO_DataSet.Tables(MV_Course_Title))
                SELNEZO_Adapter4.Fill(SELNEZO_DataSet.Tables(MV_Year_Group))
                SELNEZO_Adapter6.Fill(SELNEZO_DataSet.Tables(MV_GradeSubject))
                SELNEZO_Adapter7.Fill(SELNEZO_DataSet.Tables(MV_Modules))

            Catch ex As Exception
                MessageDialogs.DisplayMessage(MV_Msg_Unbound_Recs, 3, 0, False, DialogResult.OK)
                SELNEZO_DataSet.Clear()
                Exit Sub
            End Try

            ' This parameterised command replaces the Sql_Student select given to Adapter3 when it
            ' was constructed. Later refreshes reuse it by changing only StudentID_Param.Value.
            Dim SELNEZO_SingleDiscpline As New SqlCommand

            ' On first load the combo text is the ID of the first bound student, so the grid opens
            ' on that student's courses.
            StudentID_Param.Value = CmbStudentId.Text
            SELNEZO_SingleDiscpline.Parameters.Add(StudentID_Param)
            SELNEZO_SingleDiscpline.CommandText = Sql_childcou
            SELNEZO_SingleDiscpline.Connection = SELNEZO_Connection

            SELNEZO_Adapter3.SelectCommand = SELNEZO_SingleDiscpline
            SELNEZO_Adapter3.Fill(SELNEZO_DataSet.Tables(MV_Courses))

            ' These removes have no Try of their own. If one fails, control drops to the outer
            ' Catch, and the button setup below is skipped.
            GridStudents.Columns.Remove(MV_GradeS_ID)
            GridStudents.Columns.Remove(MV_Last_Modified_By)
            ' FindRow reports the row index in Ticks. A missing ID gives -1, which makes the Rows
            ' lookup below throw.
            Dim Selected_Student_Index As Integer = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, CmbStudentId.Text).Ticks)

            Try
                ' A non-empty MV_CHECK_INOUTSESSION value locks the four edit buttons. If the
                ' lookup or the comparison throws, for example on a missing row, the Catch enables
                ' them instead.
                If SELNEZO_DataSet.Tables(MV_Student).Rows(Selected_Student_Index).Item(MV_CHECK_INOUTSESSION) <> String.Empty Then
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False
                    BtnModifyCourses.Enabled = False
                    BtnRefresh.Enabled = False
                Else
                    BtnDelete.Enabled = True
                    BtnEdit.Enabled = True
                    BtnModifyCourses.Enabled = True
                    BtnRefresh.Enabled = True
                End If
            Catch
                BtnDelete.Enabled = True
                BtnEdit.Enabled = True
                BtnModifyCourses.Enabled = True
                BtnRefresh.Enabled = True
            End Try

        Catch ctdd As Exception

        End Try

    End Sub
    ''' <summary>
    ''' This only closes the form, so the unsaved-data prompt in Child_formclosing still applies.
    ''' </summary>
    Private Sub Child_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Adding requires CanZoom. The handler unlocks the panel, switches BtnEdit into save mode,
    ''' disables the other actions and appends a blank student row.
    ''' </summary>
    Private Sub Child_Add(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        Dim SI As Control

        If MV_Permissions.CanZoom = False Then
            MessageDialogs.DisplayMessage(MV_Msg_Not_Grant_Access, 0, 0, False, DialogResult.OK)
            Exit Sub
        End If


        ' Every panel control is enabled so that all the fields of the new row can be typed.
        For Each SI In PanelMain.Controls

            SI.Enabled = True

        Next

        CmbStudentId.Enabled = True
        CmbStudentId.Enabled = True

        TxtTgp.Enabled = True
        TxtTUnits.Enabled = True

        ' The button now carries MV_msg_save_Control, the text Child_Save tests to take its save
        ' branch on the next click.
        BtnEdit.Text = MV_msg_save_Control
        BtnEdit.Enabled = True
        BtnAdd.Enabled = False
        BtnDelete.Enabled = False
        BtnModifyCourses.Enabled = False
        BtnRefresh.Enabled = False

        ' The navigator is locked so that the position cannot leave the new row before it is
        ' saved.
        Binding_Navigator.Enabled = False

        BtnCalc.Enabled = False
        ' AddNew appends an uncommitted row to the view and makes it current. Until EndEdit, the
        ' binding count is one higher than the table's row count.
        SELNEZO_Bind.AddNew()

        ' The old picture path is cleared so that the previous student's photo is not treated as
        ' this row's picture.
        PictureStudent.ImageLocation = String.Empty '// Clear the img prop
        PictureStudent.Refresh() '// Refresh

        ' When Confirm_Loss sent the user here, the ID they typed is put back into the combo. For
        ' example, typing "S9" and answering Yes starts the new row with "S9".
        If Control_To_Move_Back_To <> String.Empty Then CmbStudentId.Text = Control_To_Move_Back_To : Control_To_Move_Back_To = String.Empty

        ' While a record is being added, the discipline list uses Sql_SelectYearGroup. A
        ' successful save switches it back to Sql_Course_Title.
        SELNEZO_Adapter5.SelectCommand.CommandText = Sql_SelectYearGroup
        SELNEZO_DataSet.Tables(MV_Course_Title).Clear()
        SELNEZO_Adapter5.Fill(SELNEZO_DataSet.Tables(MV_Course_Title))

    End Sub

    ''' <summary>
    ''' This handler has two modes, chosen by BtnEdit's text. In save mode it stores the photo and
    ''' displayed values, writes and refetches the student table, and relocks the panel. Otherwise
    ''' it validates, checks permissions and registration, and unlocks the fields for editing.
    ''' </summary>
    Private Sub Child_Save(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        ' The displayed discipline is captured before any refill, so it can be restored afterwards
        ' if it is still in the list.
        Dim ref_Year_Grp As String = CmbDiscipline.Text
        Dim Image_IV() As Byte
        Dim Image_Key() As Byte
        Dim FilePath As String
        Dim OutputPath As String

        Dim test_registered As Boolean
        Dim RefYear As Main.LookupResult
        Dim SELNEZO_DP_SEC_Command As SqlCommand
        Dim SELNEZO_DP_SEC_Connection As SqlConnection
        Dim SELNEZO_DP_SEC_Data_Reader As SqlDataReader

        If BtnEdit.Text = MV_msg_save_Control Then

            ' An empty IV array is passed ByRef, and EncryptFile replaces it with the IV it
            ' actually used.
            Image_IV = New Byte() {}
            FilePath = PictureStudent.ImageLocation
            ' The target path is the directory, "photos\", the student ID, a dot and the last
            ' three characters of the picture path. For ID "A12" and a picture ending "me.jpg"
            ' this gives "photos\A12.jpg", and EncryptFile adds ".dat".
            OutputPath = My.Forms.Main.GetDirectory & "photos\" & CmbStudentId.Text & "." & Microsoft.VisualBasic.Right(PictureStudent.ImageLocation, 3)
            ' This blocks changes() from calling ResetCurrentItem while the save rewrites the row.
            Record_Created = True

            Try

                ' The photo is re-encrypted only when a new picture was picked. Otherwise the
                ' existing photo path, key and IV columns stay as they are.
                If New_Record_On_Screen = True Then
                    Try
                        ' If the folder cannot be created, the save stops before any row value has
                        ' been changed.
                        If My.Computer.FileSystem.DirectoryExists(My.Forms.Main.GetDirectory & "photos\") = False Then
                            My.Computer.FileSystem.CreateDirectory(My.Forms.Main.GetDirectory & "photos\")
                        End If
                    Catch

                        MessageDialogs.DisplayMessage(MV_Msg_No_Dirrectory, 3, 0, False, DialogResult.OK)
                        Exit Sub
                    End Try

                    ' EncryptFile returns the generated key. Through ByRef it also rewrites
                    ' OutputPath to the .dat path it really wrote and fills Image_IV, so the
                    ' stored path matches the file on disk.
                    Image_Key = CType(EncryptFile(FilePath, OutputPath, Image_IV), Byte())
                    My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_Photo, OutputPath) '// Insert into binding source

                    Dim CurrentRow As DataRowView = CType(SELNEZO_Bind.Current, DataRowView)

                    ' The key and IV are stored in the row because PositionChanged needs both to
                    ' decrypt the photo later. A row missing either one shows no picture.
                    CurrentRow.Item(MV_SQL_Memory_Stamp) = Image_Key
                    CurrentRow.Item(MV_SQL_IV) = Image_IV
                    New_Record_On_Screen = False

                End If

                ' Each comparison below has its own Try. A DBNull column makes the comparison
                ' throw, and the Catch then writes the value anyway, so a value is written when it
                ' differs or was empty.
                Dim CurrentRow1 As DataRowView = CType(SELNEZO_Bind.Current, DataRowView)

                Try
                    If CurrentRow1.Item(MV_Gender) <> CmbSex.Text Then
                        My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_Gender, CmbSex.Text) '// Insert into binding source
                    End If
                Catch
                    My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_Gender, CmbSex.Text) '// Insert into binding source

                End Try
                Try
                    ' The date of birth is compared with the picker value and written back as CStr
                    ' of that date.
                    If CurrentRow1.Item(MV_DOB) <> DpDob.Value Then
                        My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_DOB, CStr(DpDob.Value)) '// Insert into binding source
                    End If
                Catch
                    My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_DOB, CStr(DpDob.Value)) '// Insert into binding source

                End Try
                Try
                    ' The student's Year_Group column takes the displayed discipline text.
                    ' Valid_Fields later checks this same column.
                    If CurrentRow1.Item("Year_Group") <> CmbDiscipline.Text Then
                        My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), "Year_Group", CmbDiscipline.Text) '// Insert into binding source

                    End If
                Catch
                    My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), "Year_Group", CmbDiscipline.Text) '// Insert into binding source

                End Try


                ' The year and the last-modified stamp are written on every save. The stamp is the
                ' user name, then MV_Modified_On, then the current time.
                My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_Year, CmbYear.Text) '// Insert into binding source
                My.Forms.Main.InsertIntoBindingsource(CType(SELNEZO_Bind.Current, DataRowView), MV_Last_Modified_By, My.Forms.Main.GetCurrentUserName & MV_Modified_On & Now) '// Insert into binding source

                ' EndEdit commits the pending row, including a row from AddNew, so that Update
                ' sees it as a change.
                SELNEZO_Bind.EndEdit()
                ' Update sends every pending change in the student table, and RowUpdating stamps
                ' each row as it goes. The Fill that follows reloads server values into the table.
                SELNEZO_Adapter.Update(SELNEZO_DataSet.Tables(MV_Student))
                SELNEZO_Adapter.Fill(SELNEZO_DataSet.Tables(MV_Student))
                ' The discipline list is switched back to Sql_Course_Title after Child_Add or the
                ' edit branch changed it.
                SELNEZO_DataSet.Tables(MV_Course_Title).Clear()
                SELNEZO_Adapter5.SelectCommand.CommandText = Sql_Course_Title
                SELNEZO_Adapter5.Fill(SELNEZO_DataSet.Tables(MV_Course_Title))
                ' The earlier discipline text is restored only when it exists in the reloaded list
                ' (Ticks not -1).
                RefYear = SELNEZO_DataSet.FindRow(MV_Course_Title, MV_Discipline, MV_Discipline, ref_Year_Grp)
                If RefYear.Ticks <> -1 Then
                    CmbDiscipline.Text = ref_Year_Grp
                End If

            Catch ex As Exception

                ' On any failure the form stays in save mode with the panel unlocked, so the user
                ' can correct the data and save again.
                MessageDialogs.DisplayMessage(MV_msg_Update_Error, 3, 0, False, DialogResult.OK)
                Exit Sub

            End Try


            Dim SI As Control

            ' The whole panel is locked, then the ID combo and the two totals boxes are re-enabled
            ' for browsing.
            For Each SI In PanelMain.Controls

                SI.Enabled = False

            Next

            CmbStudentId.Enabled = True
            TxtTgp.Enabled = True
            TxtTUnits.Enabled = True

            ' PositionChanged tests for "Update" before it re-evaluates the session lock on the
            ' buttons.
            BtnEdit.Text = "Update"
            BtnAdd.Enabled = True
            BtnCalc.Enabled = True
            BtnDelete.Enabled = True
            BtnModifyCourses.Enabled = True
            BtnRefresh.Enabled = True
            Binding_Navigator.Enabled = True
            Record_Created = False
            GridStudents.Enabled = True
            BtnCalc.Enabled = True

        Else

            ' Valid_Fields shows its own message when it refuses, so this handler simply returns.
            If Valid_Fields() = False Then
                Exit Sub
            End If

            If SELNEZO_Bind.Count < 1 Then
                MessageDialogs.DisplayMessage("", 3, 0, False, DialogResult.OK)
                Exit Sub
            End If

            ' When CanSort is false, editing needs CanEdit plus a passing CheckInSession on the
            ' current row. When CanSort is true, both checks are skipped.
            If MV_Permissions.CanSort = False Then

                If MV_Permissions.CanEdit = True Then
                    If My.Forms.Main.CheckInSession(SELNEZO_Bind, SELNEZO_DataSet, MV_Student) = False Then
                        MessageDialogs.DisplayMessage(MV_Msg_Not_Grant_Access, 0, 0, False, DialogResult.OK)
                        Exit Sub
                    End If

                Else
                    MessageDialogs.DisplayMessage(MV_Msg_Not_Grant_Access, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If

            End If

            ' A separate connection carries the data reader, leaving the shared connection free
            ' for the adapters.
            SELNEZO_DP_SEC_Connection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
            ' The ID is concatenated into the query text with single quotes doubled. For example,
            ' "A'1" becomes "A''1".
            SELNEZO_DP_SEC_Command = New SqlCommand(MV_Child_Module_Other & CmbStudentId.Text.Replace("'", "''") & MV_viewtable & CmbStudentId.Text.Replace("'", "''") & "')", SELNEZO_DP_SEC_Connection)
            test_registered = False
            Try
                SELNEZO_DP_SEC_Connection.Open()
                SELNEZO_DP_SEC_Data_Reader = SELNEZO_DP_SEC_Command.ExecuteReader

                ' test_registered becomes true when any returned row's MV_StudentID exactly equals
                ' the displayed ID.
                While SELNEZO_DP_SEC_Data_Reader.Read
                    If CmbStudentId.Text = SELNEZO_DP_SEC_Data_Reader.Item(MV_StudentID) Then
                        test_registered = True
                    End If

                End While
                SELNEZO_DP_SEC_Connection.Close()

            Catch ex As Exception
                ' On a query error the connection is closed and the form stays in browse mode.
                SELNEZO_DP_SEC_Connection.Close()
                MessageDialogs.DisplayMessage(MV_msg_Update_Error, 3, 0, False, DialogResult.OK)
                Exit Sub
            End Try

            If SELNEZO_Bind.Count <> 0 Then

                ' While editing, the discipline list uses Sql_SelectYearGroup, the same as when
                ' adding, and the prior discipline is kept if it is listed.
                SELNEZO_Adapter5.SelectCommand.CommandText = Sql_SelectYearGroup
                SELNEZO_DataSet.Tables(MV_Course_Title).Clear()
                SELNEZO_Adapter5.Fill(SELNEZO_DataSet.Tables(MV_Course_Title))
                RefYear = SELNEZO_DataSet.FindRow(MV_Course_Title, MV_Discipline, MV_Discipline, ref_Year_Grp)
                If RefYear.Ticks <> -1 Then
                    CmbDiscipline.Text = ref_Year_Grp
                End If

                Dim SI As Control

                ' The panel is unlocked in full, then narrowed below. The ID combo is always
                ' locked, so the key of an existing row cannot be changed.
                For Each SI In PanelMain.Controls

                    SI.Enabled = True

                Next

                ' If the student is not registered, the listed fields stay editable. If they are,
                ' those fields are locked and a message is shown, while other panel controls
                ' remain enabled.
                If test_registered = False Then
                    CmbStudentId.Enabled = False
                    CmbYear.Enabled = True
                    TxtGraduationYear.Enabled = True
                    TxtEntryYear.Enabled = True
                    CmbSex.Enabled = True
                    CmbDiscipline.Enabled = True
                    DpDob.Enabled = True
                    TxtTgp.Enabled = True
                    TxtTUnits.Enabled = True
                Else
                    CmbStudentId.Enabled = False
                    CmbYear.Enabled = False
                    TxtGraduationYear.Enabled = False
                    TxtEntryYear.Enabled = False
                    CmbSex.Enabled = False
                    CmbDiscipline.Enabled = False
                    DpDob.Enabled = False
                    TxtTgp.Enabled = False
                    TxtTUnits.Enabled = False
                    MessageDialogs.DisplayMessage("", 3, 0, False, DialogResult.OK)
                End If

                ' From here the next click of BtnEdit takes the save branch. Navigation and the
                ' other actions stay locked until that save succeeds.
                BtnEdit.Text = MV_msg_save_Control
                BtnAdd.Enabled = False
                BtnCalc.Enabled = False
                BtnDelete.Enabled = False
                BtnModifyCourses.Enabled = False
                BtnRefresh.Enabled = False
                Binding_Navigator.Enabled = False
                GridStudents.Enabled = True
                Exit Sub

            End If

            MessageDialogs.DisplayMessage(MV_Msg_No_Empty, 3, 0, False, DialogResult.OK)
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The update has finished, so selection changes in the ID combo are handled again.
    ''' </summary>
    Private Sub SELNEZO_Adapter_RowUpdated(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs) Handles SELNEZO_Adapter.RowUpdated

        Save_Event_Focus = False

    End Sub

    ''' <summary>
    ''' Selection events fired while rows are being written are muted, and the main form stamps the
    ''' row before it is sent.
    ''' </summary>
    Private Sub SELNEZO_Adapter_RowUpdating(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs) Handles SELNEZO_Adapter.RowUpdating

        Save_Event_Focus = True
        My.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)

    End Sub

    ''' <summary>
    ''' A non-empty file name replaces the shown picture and marks it for encryption on the next
    ''' save.
    ''' </summary>
    Private Sub PictureStudent_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureStudent.DoubleClick

        Ofd.ShowDialog()
        If Ofd.FileName <> String.Empty Then
            PictureStudent.ImageLocation = Ofd.FileName
            New_Record_On_Screen = True
        End If

    End Sub

    ''' <summary>
    ''' On each move this handler clears the picture and decrypts the stored photo. It then reloads
    ''' the discipline list and the student's courses, recomputes the grade, clears the GPA labels,
    ''' and in "Update" mode re-applies the session lock.
    ''' </summary>
    Private Sub SELNEZO_Bind_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SELNEZO_Bind.PositionChanged

        Dim ref_Year_Grp As String = CmbDiscipline.Text
        Dim Image_IV() As Byte
        Dim Image_Key() As Byte
        Dim Photo_Path As String = String.Empty
        PictureStudent.ImageLocation = String.Empty
        PictureStudent.Refresh()
        Dim RefYear As Main.LookupResult
        Dim Selected_Student_Index As Integer

        Try
            ' The photo path, key and IV are read from the table row at the binding's position.
            Photo_Path = CStr(SELNEZO_DataSet.Tables(MV_Student).Rows(SELNEZO_Bind.Position).Item(MV_Photo))
            ' The decrypted file is the directory plus four characters starting seven from the end
            ' of the stored path. For a path ending "A12.jpg.dat" this is the directory plus
            ' ".jpg".
            Dim Decrypted_Path As String = My.Forms.Main.GetDirectory & "" & Mid(Photo_Path, Len(Photo_Path) - 7, 4)
            Image_Key = CType(SELNEZO_DataSet.Tables(MV_Student).Rows(SELNEZO_Bind.Position).Item(MV_SQL_Memory_Stamp), Byte())
            Image_IV = CType(SELNEZO_DataSet.Tables(MV_Student).Rows(SELNEZO_Bind.Position).Item(MV_SQL_IV), Byte())
            ' An empty path means no photo. A DBNull path, key or IV, or a decryption error, lands
            ' in the empty Catch and leaves the picture blank.
            If Photo_Path <> String.Empty Then
                ' Decryption here goes through the main form's DecryptFile, and the returned path
                ' becomes the picture's location.
                PictureStudent.ImageLocation = CStr(My.Forms.Main.DecryptFile(Photo_Path, Image_Key, Decrypted_Path, Image_IV))
            End If
        Catch ex As Exception
        End Try

        Try
            ' This refill uses whatever command text Adapter5 holds at the moment.
            SELNEZO_DataSet.Tables(MV_Course_Title).Clear()
            SELNEZO_Adapter5.Fill(SELNEZO_DataSet.Tables(MV_Course_Title))
            RefYear = SELNEZO_DataSet.FindRow(MV_Course_Title, MV_Discipline, MV_Discipline, ref_Year_Grp)
            If RefYear.Ticks <> -1 Then
                CmbDiscipline.Text = ref_Year_Grp
            End If
            SELNEZO_DataSet.Tables(MV_Courses).Clear()
            ' The combo text has already followed the new position, so the parameter selects the
            ' new student's courses.
            StudentID_Param.Value = CmbStudentId.Text
            SELNEZO_Adapter3.Fill(SELNEZO_DataSet.Tables(MV_Courses))
            Try
                GridStudents.Columns.Remove(MV_GradeS_ID)
                GridStudents.Columns.Remove(MV_Last_Modified_By)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

        ' Grade_Subject runs outside the Try so the label updates even when a reload failed.
        Grade_Subject()
        LblGpa.Text = String.Empty
        LblCgpa.Text = String.Empty
        Selected_Student_Index = 0
        ' Browsing applies the same session lock as Load, but it is skipped while BtnEdit is in
        ' save mode.
        Selected_Student_Index = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, CmbStudentId.Text).Ticks)

        If BtnEdit.Text = "Update" Then
            Try
                If SELNEZO_DataSet.Tables(MV_Student).Rows(Selected_Student_Index).Item(MV_CHECK_INOUTSESSION) <> String.Empty Then
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False
                    BtnModifyCourses.Enabled = False
                    BtnRefresh.Enabled = False
                Else
                    BtnDelete.Enabled = True
                    BtnEdit.Enabled = True
                    BtnModifyCourses.Enabled = True
                    BtnRefresh.Enabled = True
                End If
            Catch ex As Exception
                BtnDelete.Enabled = True
                BtnEdit.Enabled = True
                BtnModifyCourses.Enabled = True
                BtnRefresh.Enabled = True
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The whole source file is read into memory and encrypted with a new RC2 key into OutputFile
    ''' plus ".dat". The method returns the key and sets OutputFile and IV through ByRef. On failure
    ''' it retries once under a time-based name; a second failure shows a message and returns an
    ''' empty string.
    ''' </summary>
    Public Function EncryptFile( _
      ByRef FilePath As String, _
      ByRef OutputFile As String, _
      ByRef IV() As Byte) _
      As Object

        Dim FullPath As String
        Dim Again As Boolean = False

        ' The loop runs at most twice, because each pass either returns or sets Again.
        While True

            Dim FileToEncrypt As String
            FileToEncrypt = FilePath
            ' An existing output is deleted first because FileMode.OpenOrCreate does not truncate,
            ' and a longer old file would keep its trailing bytes. Errors from the delete are
            ' ignored.
            FullPath = OutputFile & ".dat"
            Try
                If My.Computer.FileSystem.FileExists(FullPath) Then
                    My.Computer.FileSystem.DeleteFile(FullPath)
                End If
            Catch
            End Try

            Dim InStream As FileStream = Nothing
            Dim OutStream As FileStream = Nothing
            Try

                ' open the files
                InStream = New FileStream( _
                  FileToEncrypt, _
                  FileMode.Open, _
                  FileAccess.Read)

                OutStream = New FileStream( _
                  FullPath, _
                  FileMode.OpenOrCreate, _
                  FileAccess.Write)

                ' create a new key and initialization vector
                Dim RC2Encryptor As SymmetricAlgorithm
                ' GenerateKey gives every photo its own key. CreateEncryptor uses the provider's
                ' current Key and IV, so the IV read afterwards is the one applied.
                RC2Encryptor = New RC2CryptoServiceProvider()

                Try
                    RC2Encryptor.GenerateKey()

                    ' read the plain text into a byte array
                    Dim PlainText(CInt(InStream.Length - 1)) As Byte
                    InStream.Read( _
                      PlainText, _
                      0, _
                      CInt(InStream.Length))

                    ' finally, create the encryptor and the crypto stream
                    Dim RC2Encrypt As ICryptoTransform = _
                      RC2Encryptor.CreateEncryptor()

                    Dim CryptoStream As CryptoStream = _
                      New CryptoStream( _
                      OutStream, _
                      RC2Encrypt, _
                      CryptoStreamMode.Write)

                    ' encrypt the data
                    CryptoStream.Write( _
                      PlainText, _
                      0, _
                      PlainText.Length)

                    ' close the streams
                    CryptoStream.Close()
                    InStream.Close()
                    OutStream.Close()
                    ' OutputFile is updated only after a successful write, so callers store the
                    ' path of a file that exists.
                    OutputFile = FullPath
                    IV = RC2Encryptor.IV


                Catch ex As Exception
                    ' The rethrow sends inner failures to the outer Catch, which decides whether
                    ' to retry.
                    Throw
                End Try
                Return RC2Encryptor.Key

            Catch ex As Exception

                If Again = False Then
                    ' The retry name joins the day, month, year, hour, minute, second and
                    ' millisecond without separators, then a dot and the last three characters of
                    ' the failed output path. The next pass appends ".dat".
                    OutputFile = My.Forms.Main.GetDirectory & "photos\" & "" & Microsoft.VisualBasic.Now.Day & Microsoft.VisualBasic.Now.Month & Microsoft.VisualBasic.Now.Year & Microsoft.VisualBasic.Now.Hour & Microsoft.VisualBasic.Now.Minute & Microsoft.VisualBasic.Now.Second & Microsoft.VisualBasic.Now.Millisecond & "." & Microsoft.VisualBasic.Right(OutputFile, 3)
                    Again = True
                Else
                    MessageDialogs.DisplayMessage("Unable to encrypt Picture File", 2, 0, False, DialogResult.OK)
                    Return String.Empty
                End If

            Finally
                ' Finally closes both streams on every exit, including the Return above. Closing a
                ' stream that is already closed does nothing.
                If InStream IsNot Nothing Then InStream.Close()
                If OutStream IsNot Nothing Then OutStream.Close()
            End Try
        End While
    End Function

    ''' <summary>
    ''' This mirrors EncryptFile. It deletes any old output, reads the whole encrypted file and
    ''' decrypts it with the given key and IV, then returns the output path. It has no Catch, so
    ''' errors reach the caller.
    ''' </summary>
    Public Function DecryptFile( _
      ByVal FilePath As String, _
      ByVal Key() As Byte, _
      ByVal OutputFile As String, _
      ByVal IV() As Byte) _
      As Object

        Dim FileToDecrypt As String = FilePath
        Dim DecryptedFile As String = OutputFile

        If My.Computer.FileSystem.FileExists(DecryptedFile) Then
            My.Computer.FileSystem.DeleteFile(DecryptedFile)
        End If

        Dim InStream As FileStream = Nothing
        Dim OutStream As FileStream = Nothing
        Try
            ' open the streams
            InStream = New FileStream( _
              FileToDecrypt, _
              FileMode.Open, _
              FileAccess.Read)

            OutStream = New FileStream( _
              DecryptedFile, _
              FileMode.OpenOrCreate, _
              FileAccess.Write)

            ' create the decryptor using the key and IV 
            Dim RC2Decryptor As SymmetricAlgorithm
            RC2Decryptor = New RC2CryptoServiceProvider()
            ' The key and IV must be the exact pair stored for this file. With any other pair,
            ' CryptoStream.Close fails on the final block's padding.
            RC2Decryptor.Key = Key
            RC2Decryptor.IV = IV

            ' read the encrypted file into a byte buffer
            Dim CypherText(CInt(InStream.Length - 1)) As Byte
            InStream.Read( _
              CypherText, _
              0, _
              CInt(InStream.Length))

            Dim RC2Decrypt As ICryptoTransform = RC2Decryptor.CreateDecryptor()

            Dim CryptoStream As CryptoStream = New CryptoStream( _
              OutStream, _
              RC2Decrypt, _
              CryptoStreamMode.Write)

            ' decrypt the byte array to the output stream
            CryptoStream.Write( _
              CypherText, _
              0, _
              CypherText.Length)

            ' close the streams
            CryptoStream.Close()
            InStream.Close()
            OutStream.Close()
            Return DecryptedFile
        Finally
            If InStream IsNot Nothing Then InStream.Close()
            If OutStream IsNot Nothing Then OutStream.Close()
        End Try

    End Function


    ''' <summary>
    ''' Choosing an ID moves the binding to the row with that ID. The handler is skipped while an
    ''' added row is uncommitted, because the table and binding counts then differ, and also during
    ''' an adapter update.
    ''' </summary>
    Private Sub changes(ByVal sender As Object, ByVal e As EventArgs) Handles CmbStudentId.SelectedValueChanged

        Dim At_Text As String = CmbStudentId.Text

        If SELNEZO_DataSet.Tables(MV_Student).Rows.Count <> SELNEZO_Bind.Count Then Exit Sub

        If Save_Event_Focus = True Then
            Exit Sub
        End If

        If Record_Created = False Then
            Record_Created = True

            ' ResetCurrentItem rebinds the controls to the current row before the position moves.
            SELNEZO_Bind.ResetCurrentItem()
        End If

        Try
            ' If the lookup or the move throws, the pending edit is cancelled and the move is
            ' tried once more. A second failure escapes the handler.
            SELNEZO_Bind.Position = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, At_Text).Ticks)
        Catch ex As Exception
            ' If An exception is found in position - Then cancel the edit and retry
            SELNEZO_Bind.CancelEdit()
            SELNEZO_Bind.Position = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, At_Text).Ticks)
        End Try

        Record_Created = False
    End Sub

    ''' <summary>
    ''' Leaving the ID combo with a non-empty ID that matches no student asks whether to add a new
    ''' record. Yes keeps the ID and runs Child_Add; No cancels validation so focus stays in the
    ''' combo.
    ''' </summary>
    Private Sub Confirm_Loss(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbStudentId.Validating

        Dim perform_childload As DialogResult
        Dim Created_on_screen As String = CmbStudentId.Text
        perform_childload = DialogResult.No

        ' As in changes(), nothing is checked while an uncommitted added row makes the counts
        ' differ.
        If SELNEZO_DataSet.Tables(MV_Student).Rows.Count <> SELNEZO_Bind.Count Then Exit Sub

        If ((SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, Created_on_screen).Ticks < 0) And (Created_on_screen <> String.Empty)) Then
            MessageDialogs.DisplayMessage(MV_Msg_New_Rec_Exit, 3, 0, True, perform_childload)

            If perform_childload = DialogResult.Yes Then
                Dim MOck_Event As New EventArgs
                Control_To_Move_Back_To = Created_on_screen

                SELNEZO_Bind.ResetCurrentItem()

                Child_Add(sender, MOck_Event)

                Exit Sub

            Else
                e.Cancel = True
                SELNEZO_Bind.ResetCurrentItem()
                Exit Sub
            End If

        End If

        ' A known ID moves the binding to its row, using the same cancel-and-retry as changes().
        Try
            SELNEZO_Bind.Position = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, Created_on_screen).Ticks)
        Catch ex As Exception
            ' If An exception is found in position - Then cancel the edit and retry
            SELNEZO_Bind.CancelEdit()
            SELNEZO_Bind.Position = CInt(SELNEZO_DataSet.FindRow(MV_Student, MV_StudentID, MV_StudentID, Created_on_screen).Ticks)
        End Try

    End Sub

    ''' <summary>
    ''' Deleting needs a permission check, no matching rows from the registration query, and a
    ''' confirmation. The handler then removes the row, writes and refetches the table, and deletes
    ''' the student's photo file.
    ''' </summary>
    Private Sub clickhere(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click

        Dim SELNEZO_DP_SEC_Command As SqlCommand
        Dim SELNEZO_DP_SEC_Connection As SqlConnection
        Dim SELNEZO_DP_SEC_Data_Reader As SqlDataReader

        ' CanGroup allows deleting any student. Without it, CanRefresh plus a passing
        ' CheckInSession on the current row is required.
        If MV_Permissions.CanGroup = False Then 'Not permitted to delete current rec but can delete all

            If MV_Permissions.CanRefresh = True Then ' Can delete all under this department
                If My.Forms.Main.CheckInSession(SELNEZO_Bind, SELNEZO_DataSet, MV_Student) = False Then
                    MessageDialogs.DisplayMessage(MV_Msg_Not_Grant_Access, 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If

            Else
                MessageDialogs.DisplayMessage(MV_Msg_Not_Grant_Access, 0, 0, False, DialogResult.OK)
                Exit Sub
            End If


        End If
        SELNEZO_DP_SEC_Connection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))

        ' This is the same registration lookup as in Child_Save, and any matching row blocks the
        ' delete.
        SELNEZO_DP_SEC_Command = New SqlCommand(MV_Child_Module_Other & CmbStudentId.Text.Replace("'", "''") & MV_viewtable & CmbStudentId.Text.Replace("'", "''") & "')", SELNEZO_DP_SEC_Connection)
        Try
            SELNEZO_DP_SEC_Connection.Open()
            SELNEZO_DP_SEC_Data_Reader = SELNEZO_DP_SEC_Command.ExecuteReader

            While SELNEZO_DP_SEC_Data_Reader.Read
                If CmbStudentId.Text = SELNEZO_DP_SEC_Data_Reader.Item(MV_StudentID) Then
                    MessageDialogs.DisplayMessage("", 3, 0, False, DialogResult.OK)
                    SELNEZO_DP_SEC_Connection.Close()
                    Exit Sub
                End If

            End While
            SELNEZO_DP_SEC_Connection.Close()

        Catch ex As Exception
            SELNEZO_DP_SEC_Connection.Close()
            MessageDialogs.DisplayMessage(MV_msg_Update_Error, 3, 0, False, DialogResult.OK)
            Exit Sub
        End Try

        If SELNEZO_Bind.Count <> 0 Then
            Dim DeleteAnswer As DialogResult = DialogResult.No
            Dim Photo_Path As String = String.Empty

            Try

                ' The photo path is read before the row is removed, because the row's values are
                ' gone afterwards.
                Photo_Path = CType(SELNEZO_DataSet.Tables(MV_Student).Rows(SELNEZO_Bind.Position).Item(MV_Photo), String)
            Catch

            End Try

            MessageDialogs.DisplayMessage(MV_Msg_Sure_Delete, 3, 0, True, DeleteAnswer)


            If DeleteAnswer = DialogResult.Yes Then
                Dim DelRow As DataRowView = CType(SELNEZO_Bind.Current, DataRowView)

                Try

                    ' RemoveCurrent marks the row deleted, Update sends the delete, and Fill
                    ' reloads the table.
                    SELNEZO_Bind.RemoveCurrent()

                    SELNEZO_Adapter.Update(SELNEZO_DataSet.Tables(MV_Student))

                    SELNEZO_Adapter.Fill(SELNEZO_DataSet.Tables(MV_Student))

                    ' The photo file is deleted only after the database delete and the refill have
                    ' succeeded.
                    If Photo_Path <> String.Empty Then
                        My.Computer.FileSystem.DeleteFile(Photo_Path)
                    End If
                Catch ex As Exception
                    ' On any failure the row's changes are rejected, an error is shown, the main
                    ' form writes a dump and the status message is cleared.
                    DelRow.Row.RejectChanges()
                    MessageDialogs.DisplayMessage(MV_msg_Update_Error, 3, 0, False, DialogResult.OK)
                    My.Forms.Main.CreateDump()
                    My.Forms.Main.ClearStatusMessage()
                End Try

            End If

        Else
            MessageDialogs.DisplayMessage(MV_Msg_No_Empty, 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

    End Sub

    Private Sub clickedlist(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDiscipline.SelectedIndexChanged, CmbYear.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opening the course dialog requires Valid_Fields to pass and a non-empty student ID. The
    ''' dialog is shown modally.
    ''' </summary>
    Private Sub modify_courses(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnModifyCourses.Click

        If Valid_Fields() = False Then
            Exit Sub
        End If

        If CmbStudentId.Text <> String.Empty Then

            Try

                My.Forms.Focus_Course.ShowDialog()
            Catch ex As Exception
                Dim ErrorAnswer As DialogResult = DialogResult.OK
                MessageDialogs.DisplayMessage(MV_Msg_Error_Loading_Child & System.Environment.NewLine & sender.ToString, 3, 0, False, ErrorAnswer)
                ' The failed default instance is disposed so the next ShowDialog builds a new one.
                My.Forms.Focus_Course.Dispose()
                My.Forms.Main.CreateDump()

            End Try

            Exit Sub

        End If
        MessageDialogs.DisplayMessage(MV_Msg_Invalid_Student_Courses, 2, 0, False, DialogResult.OK)

    End Sub

    ''' <summary>
    ''' The current row's Year_Group is checked against one value from Valid_Table. On a mismatch it
    ''' looks up the related records, shows them in a message and returns False. If the comparison
    ''' itself throws, for example when the table has fewer than two rows, the function returns
    ''' True.
    ''' </summary>
    Private Function Valid_Fields() As Boolean

        Dim SELNEZO_Valid_Adapter As SqlDataAdapter
        Dim SELNEZO_Valid_Connection As New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        SELNEZO_Valid_Adapter = New SqlDataAdapter("", SELNEZO_Valid_Connection)
        Dim Valid_Table As New DataTable("")
        Dim CurrentRow As DataRowView = CType(SELNEZO_Bind.Current, DataRowView)
        ' The adapter opens and closes its own connection for this Fill.
        SELNEZO_Valid_Adapter.Fill(Valid_Table)

        Try
            ' Rows(1) is the table's second row.
            If Valid_Table.Rows(1).Item("") <> CurrentRow.Item("Year_Group") Then
                Dim Department_Table As DataTable
                Dim Discipline_Table As New DataTable
                Department_Table = New DataTable

                Try
                    ' The first query is built from Year_Group with quotes doubled, and the second
                    ' from the first row of that result.
                    SELNEZO_Valid_Adapter.SelectCommand.CommandText = "" & CStr(CurrentRow.Item("Year_Group") & "").Replace("'", "''") & ""
                    SELNEZO_Valid_Adapter.Fill(Discipline_Table)
                    SELNEZO_Valid_Adapter.SelectCommand.CommandText = "" & CStr(Discipline_Table.Rows(0).Item("") & "").Replace("'", "''") & ""
                    SELNEZO_Valid_Adapter.Fill(Department_Table)
                    ' Both this path and the Catch below return False, so a mismatch always blocks
                    ' the caller, and the Catch shows a shorter message.
                    MessageDialogs.DisplayMessage("" & CurrentRow.Item("Year_Group") & "" & Department_Table.Rows(0).Item(""), 2, 0, False, DialogResult.OK)
                    Return False
                Catch
                    MessageDialogs.DisplayMessage("" & CurrentRow.Item("Year_Group") & "", 2, 0, False, DialogResult.OK)
                    Return False
                End Try
            End If
        Catch
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Refresh reloads only the current student's courses. The student and lookup tables are left
    ''' unchanged.
    ''' </summary>
    Private Sub Btn_refresh_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click

        SELNEZO_DataSet.Tables(MV_Courses).Clear()
        StudentID_Param.Value = CmbStudentId.Text
        SELNEZO_Adapter3.Fill(SELNEZO_DataSet.Tables(MV_Courses))
    End Sub

    ''' <summary>
    ''' A click on a grid cell recomputes the grade for the newly selected course row.
    ''' </summary>
    Private Overloads Sub oncellclick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridStudents.CellClick

        Grade_Subject()

    End Sub
    ''' <summary>
    ''' The selected grid row's module weight is looked up, and its two marks are taken from the
    ''' course row with the same MV_ExpertiseGradeID. The marks are weighted, and the first grade
    ''' band containing the result gives the label text; otherwise the label shows
    ''' MV_DataNotAvailable.
    ''' </summary>
    Public Sub Grade_Subject()

        Dim Num_Grades As Long = SELNEZO_DataSet.Tables(MV_GradeSubject).Rows.Count
        Dim Low_grade, High_grade As Integer
        Dim Passed_Mark As Integer
        Dim Module_Lookup As Main.LookupResult
        Dim Course_Row As DataRow
        Dim Module_Weight As Single

        Try
            ' The weight comes from the lookup's Label as a percentage. With no current grid row
            ' this line throws, and the label shows MV_DataNotAvailable.
            Module_Lookup = SELNEZO_DataSet.FindRow(MV_Modules, MV_Module_ID, "", CStr(GridStudents.CurrentRow.Cells(MV_Module_ID).Value))
            Module_Weight = CType(Module_Lookup.Label, Single)

            ' If several course rows match, the last one wins. If none match, both marks stay 0.
            For Each Course_Row In SELNEZO_DataSet.Tables(MV_Courses).Rows
                If Course_Row.Item(MV_ExpertiseGradeID) = GridStudents.CurrentRow.Cells(MV_ExpertiseGradeID).Value Then
                    Low_grade = CType(Course_Row.Item(""), Integer)
                    High_grade = CType(Course_Row.Item(""), Integer)
                End If
            Next

        Catch
            LblSubjectGrade.Text = MV_DataNotAvailable
            Exit Sub
        End Try
        '// weight the two marks of the module
        Passed_Mark = CInt(((Low_grade * (100 - Module_Weight)) / 100) + (High_grade * (Module_Weight / 100)))

        ' The weighted mark gives the low mark (100 - weight)% and the high mark weight%. For
        ' weight 40, low 50 and high 80, this is 30 + 32 = 62. CInt rounds halves to even.
        For i As Integer = 0 To Num_Grades - 1

            ' A band matches when the mark equals its Lowest or Highest value or lies strictly
            ' between them, which makes both ends inclusive. Bands are tried in table order.
            If Passed_Mark = SELNEZO_DataSet.Tables(MV_GradeSubject).Rows(i).Item(MV_Lowest) Or Passed_Mark = SELNEZO_DataSet.Tables(MV_GradeSubject).Rows(i).Item(MV_Highest) Or ((Passed_Mark > SELNEZO_DataSet.Tables(MV_GradeSubject).Rows(i).Item(MV_Lowest)) And (Passed_Mark < SELNEZO_DataSet.Tables(MV_GradeSubject).Rows(i).Item(MV_Highest))) Then
                LblSubjectGrade.Text = CStr(SELNEZO_DataSet.Tables(MV_GradeSubject).Rows(i).Item(MV_Subject_Grade))
                Exit Sub
            End If

        Next

        ' No band contains the mark, for example when it falls in a gap between bands.
        LblSubjectGrade.Text = MV_DataNotAvailable

    End Sub

    Private Sub BTN_Print_Transcript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalc.Click
        Dim Student_Gpa As Main.GpaResult
        ' GPA is calculated by the main form from the displayed ID and year. MarginLeft goes to
        ' LblGpa and MarginTop to LblCgpa, and both labels are cleared when the position moves.
        Student_Gpa = My.Forms.Main.Calc_GPA(CmbStudentId.Text, CmbYear.Text)
        LblGpa.Text = CType(Student_Gpa.MarginLeft, String)
        LblCgpa.Text = CType(Student_Gpa.MarginTop, String)

    End Sub

    ''' <summary>
    ''' KeyUp covers arrow-key moves in the grid, which raise no cell click, so the grade stays in
    ''' step.
    ''' </summary>
    Private Overloads Sub onkeys(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridStudents.KeyUp

        Grade_Subject()

    End Sub

    ''' <summary>
    ''' Both year boxes go through the main form's number check. That check may cancel validation,
    ''' which keeps focus in the box.
    ''' </summary>
    Private Sub ValidateCtrl(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtGraduationYear.Validating, TxtEntryYear.Validating
        My.Forms.Main.ValidateField(sender, e, MV_Msg_Number)
    End Sub

    ''' <summary>
    ''' TxtTgp uses the same number check and MV_Msg_Number message as the year boxes.
    ''' </summary>
    Private Sub ValidateCtrl2(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtTgp.Validating
        My.Forms.Main.ValidateField(sender, e, MV_Msg_Number)
    End Sub

End Class
