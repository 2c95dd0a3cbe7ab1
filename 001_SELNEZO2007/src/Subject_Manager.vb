' Edits rows of the Subject table through bound text boxes and combo boxes, with a navigator and a
' quick-select list to move between rows. On load, SubAdapter fills the Subject table and
' SchedsAdaptor fills SCHEDULER in one schema-loaded dataset, and the side lists for terms, levels
' and parent units are built. The Edit button works as a two-state toggle: in "Edit" state it
' checks permissions and unlocks the panel, and in "Save" state it writes the combo values into
' the current row, sends the changes and refills. Each position change rebuilds the parent-unit
' list for the current row. Each activation refreshes SCHEDULER and hands the adapter, dataset and
' binding to Main.
Imports System.Data.SqlClient
Public Class Subject_Manager
    'Get the database connect strings and populate the public list controls
    'within the forms that have a need for them.

    Private MyConnection As New SqlConnection(Main.ConnectionSource)
    'Main Adaptor
    Private WithEvents SubAdapter As New SqlDataAdapter("SELECT * FROM Subject", MyConnection)
    Private SubDataset As New SchemaLoadedDataSet(Main.GetFilePath)
    ''' <summary>
    ''' Name/Key list behind ParentUnitComboBox. It is replaced as a whole, by Units_Browse_Mode
    ''' while browsing and by Units_Add_Mode while adding or editing. SaveClick maps the shown name
    ''' back to its Key through it.
    ''' </summary>
    Private UnitTable As New SearchableDataTable
    ''' <summary>
    ''' Copy of the SCHEDULER rows that TermComboBox uses as its list. It is built once, on load.
    ''' </summary>
    Private YearsList As New SearchableDataTable
    ''' <summary>
    ''' Every bound text box follows this binding's current row. Its ListChanged and PositionChanged
    ''' handlers keep the compulsory, parent-unit and quick-select combos in step with it.
    ''' </summary>
    Private WithEvents SubBind As New BindingSource(SubDataset, "Subject")
    ''' <summary>
    ''' Read once when the form is built. Edit, delete and add each test different flags of it
    ''' before allowing changes.
    ''' </summary>
    Private MyPermissions As Main.UserPermissions = Main.GetPermissions
    ''' <summary>
    ''' Its add and delete buttons are hidden on load, so rows are only added or removed through
    ''' AddButton and DeleteButton, which check permissions first.
    ''' </summary>
    Private WithEvents SubNavigator As New BindingNavigator(SubBind)
    ''' <summary>
    ''' Created in code and added to the form on load. Picking a name moves SubBind to that subject.
    ''' </summary>
    Private WithEvents Cmb_Select_Subjects As New ComboBox
    ''' <summary>
    ''' Fills the dataset's SCHEDULER table. It runs on load and again on each activation.
    ''' </summary>
    Private SchedsAdaptor As New SqlDataAdapter("SELECT CODE,SCHED_NO FROM SCHEDULER", MyConnection)
    Private SchedsBind As New BindingSource(SubDataset, "SCHEDULER")
    ''' <summary>
    ''' Its CODE values, after a leading empty entry, become the items of PrerequisiteComboBox on
    ''' load and after each save.
    ''' </summary>
    Private UnitLevelsAdaptor As New SqlDataAdapter("SELECT CODE FROM SUBJ_LEVEL", MyConnection)
    Private UnitLevelTable As New DataTable

    Private Sub CActivate_X(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs each time the form gains focus, not only the first time, so the SCHEDULER list and the
    ''' parent-unit list are re-read whenever the user returns from another window.
    ''' </summary>
    Private Sub ActivateForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Main.MakeInactiveMenuItem.Enabled = True

        ' Clearing and refilling SCHEDULER resets the list behind YearComboBox, so its text is
        ' kept here and put back after the fill.
        Dim YearText As String = YearComboBox.Text
        SubDataset.Tables("SCHEDULER").Clear()
        SchedsAdaptor.Fill(SubDataset.Tables("SCHEDULER"))
        YearComboBox.Text = YearText
        ' These three assignments give Main the adapter, dataset and binding of whichever child
        ' form was activated last.
        Main.GetChildAdapter = SubAdapter
        Main.GetChildDataSet = SubDataset
        Main.GetChildBind = SubBind
        Dim ParentUnitName As String = String.Empty

        Try
            ' Rows(Position) throws when the table is empty or Position is -1. The empty Catch
            ' then leaves UnitTable as the previous list and ParentUnitName as an empty string.
            UnitTable = Units_Browse_Mode(SubDataset.Tables("Subject").Rows(SubBind.CurrencyManager.Position)("Parent_Unit"), ParentUnitName)

        Catch
        End Try

        ' Setting DataSource again resets the combo's text, so the parent name must be assigned
        ' after it.
        ParentUnitComboBox.DataSource = UnitTable
        ParentUnitComboBox.Text = ParentUnitName

        ' The combo shows the Label that SubDataset.Find returns for the current subject's ID and
        ' its COMPULSORY column.
        CompulsoryComboBox.Text = SubDataset.Find("Subject", "ID", "COMPULSORY", SubjectIdTextBox.Text).Label

    End Sub

    Private Sub Unload(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The prompt appears only while the form is in Save state. MyResult starts as No, so the close
    ''' is also cancelled if the dialog leaves it unchanged. When Main.Fatal is set, the form closes
    ''' with no question.
    ''' </summary>
    Private Sub CloseMe(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing

        If Main.Fatal Then Exit Sub

        Dim MyResult As New DialogResult
        MyResult = DialogResult.No
        If EditButton.Text = "Save" Then
            MessageDialogs.CreateMessage("Are you sure you want to lose your work?", 1, 0, True, MyResult)
            If MyResult = DialogResult.No Then
                e.Cancel = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' The order of steps matters: SubAdapter goes to Main.GetAdaptorCommands before any fill, and
    ''' the bindings are added before the tables are filled. Any failure shows a message, calls
    ''' Main.CreateDump and closes the form.
    ''' </summary>
    Private Sub Subject_Manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim OrderDataRow As DataRow

        Main.GetAdaptorCommands(Me.SubAdapter)
        Try
            YearsList = Fill_Terms()
            UnitTable = Units_Add_Mode()

            UnitLevelsAdaptor.Fill(UnitLevelTable)
            With PrerequisiteComboBox.Items

                .Clear()
                ' The leading empty item lets a subject have no prerequisite.
                .Add(String.Empty)
                For Each OrderDataRow In UnitLevelTable.Rows
                    .Add(OrderDataRow.Item("CODE"))
                Next
            End With

            SubjectIdTextBox.DataBindings.Add("Text", SubBind, "ID")
            NameTextBox.DataBindings.Add("Text", SubBind, "Name")
            WeightTextBox.DataBindings.Add("Text", SubBind, "Weight")
            PassMarkTextBox.DataBindings.Add("Text", SubBind, "Pass_Mark")
            TermComboBox.DataBindings.Add("Text", SubBind, "TERM")
            PrerequisiteComboBox.DataBindings.Add("Text", SubBind, "PREREQUISITE")
            ' YearComboBox has two roles: its text is bound to the subject's Level column, while
            ' its list comes from SCHEDULER CODE values through SchedsBind.
            YearComboBox.DataBindings.Add("Text", SubBind, "Level")

            YearComboBox.DataSource = SchedsBind
            YearComboBox.DisplayMember = "CODE"

            TestScorePercentTextBox.DataBindings.Add("Text", SubBind, "TEST_SCORE_PERC")

            With ParentUnitComboBox

                ' The combo shows Name and holds Key. Row 0 of both unit lists is blank, so "no
                ' parent unit" can be chosen.
                .DataSource = UnitTable
                .DisplayMember = "Name"
                .ValueMember = "Key"

            End With

            With TermComboBox

                .DataSource = YearsList
                .DisplayMember = "TERM_NO"
                .ValueMember = "TERM_NO"

            End With

            With CompulsoryComboBox.Items

                .Clear()
                ' Only these two values are offered. SaveClick writes the chosen text into the
                ' COMPULSORY column.
                .Add("Subject")
                .Add("Unit")

            End With

            'Populate all bound controls.
            SubAdapter.Fill(SubDataset.Tables("Subject"))
            SchedsAdaptor.Fill(SubDataset.Tables("SCHEDULER"))

            'Properties Set for Navigator.
            With SubNavigator
                .AddNewItem.Visible = False
                .DeleteItem.Visible = False
                .Dock = DockStyle.Top
            End With

            'Properties set for ComboBox.
            With Cmb_Select_Subjects
                .DropDownStyle = ComboBoxStyle.DropDownList
                ' The combo is widened and right-aligned with a 10-pixel gap. For example, a
                ' 191-wide combo on an 800-wide form gets Left = 800 - (191 + 10) = 599.
                .Width += 70
                .Left = Me.Width - (Cmb_Select_Subjects.Width + 10)
                .DropDownHeight = 160
                SubjectToolTip.SetToolTip(Cmb_Select_Subjects, "To edit another subject select it from this list")
            End With

            'Add controls to the form.
            Me.Controls.Add(Cmb_Select_Subjects)
            Me.Controls.Add(SubNavigator)

            Populate_Quick_Select()
        Catch
            MessageDialogs.CreateMessage("Please close and reopen", 0, 0, False, DialogResult.OK)
            Main.CreateDump()
            ' Closing from inside Load can itself throw, and that exception is ignored here.
            Try
                Me.Close()
            Catch ex As Exception

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Uses its own connection and dataset, so SubDataset is left alone. Columns are created from
    ''' the captions of the schema's SCHEDULER table, then every fetched row is imported. Any
    ''' failure is swallowed, and the caller gets whatever was built, possibly an empty table.
    ''' </summary>
    Public Function Fill_Terms() As SearchableDataTable
        Dim MyConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
        Dim MyAdaptor As New SqlClient.SqlDataAdapter("SELECT CODE,TERM_NO FROM SCHEDULER", MyConnection)
        Dim MyDataset As New SchemaLoadedDataSet(Main.GetFilePath)
        Dim ThisTerm As New SearchableDataTable
        ThisTerm.Rows.Clear()
        Try
            MyAdaptor.Fill(MyDataset.Tables("SCHEDULER"))
            For Each Col As DataColumn In MyDataset.Tables("SCHEDULER").Columns
                ThisTerm.Columns.Add(Col.Caption)
            Next
            For Each Row As DataRow In MyDataset.Tables("SCHEDULER").Rows
                ThisTerm.ImportRow(Row)
            Next
        Catch
        End Try


        Return ThisTerm
    End Function
    ''' <summary>
    ''' Returns a Name/Key table: a blank first row, then one row per VW_UNITS record, with UNIT as
    ''' Name and UNIT_CODE as Key. The connection is opened and the reader executed before the Try,
    ''' so a failure there reaches the caller rather than the Catch.
    ''' </summary>
    Public Function Units_Add_Mode() As SearchableDataTable
        Dim UnitsNotInSub As New SearchableDataTable
        Dim MyConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
        Dim MyCommand As New SqlClient.SqlCommand("SELECT * FROM VW_UNITS", MyConnection)
        MyConnection.Open()
        Dim DataReader As SqlClient.SqlDataReader = MyCommand.ExecuteReader

        Try
            UnitsNotInSub.Clear()
            Dim ColumnDescription As New DataColumn("Name")
            Dim ColumnKey As New DataColumn("Key")
            ' Adding the two columns sits in its own Try so that a failure there does not skip the
            ' rows below.
            Try
                UnitsNotInSub.Columns.Add(ColumnDescription)
                UnitsNotInSub.Columns.Add(ColumnKey)

            Catch

            End Try

            Dim RowCurrent As DataRow = UnitsNotInSub.NewRow

            RowCurrent.Item("Name") = String.Empty
            RowCurrent.Item("Key") = String.Empty
            UnitsNotInSub.Rows.Add(RowCurrent)

            'SQLDataReader is the reader
            If DataReader.HasRows Then
                While DataReader.Read()
                    RowCurrent = UnitsNotInSub.NewRow
                    RowCurrent("Name") = DataReader("UNIT").ToString
                    RowCurrent("Key") = DataReader("UNIT_CODE").ToString

                    UnitsNotInSub.Rows.Add(RowCurrent)

                End While
            End If
            ' The reader and connection are closed on both the success path and the Catch path.
            DataReader.Close()
            MyConnection.Close()

        Catch

            DataReader.Close()
            MyConnection.Close()

        End Try

        Return UnitsNotInSub
    End Function
    ''' <summary>
    ''' Builds the parent-unit list while browsing. The rows are a blank row, then the current
    ''' parent (name from CurrentName, key CurrentID), then every other unit. For example, with
    ''' units A(1) and B(2) and a current parent of 2, the rows are "", B/2, A/1, so the current
    ''' parent sits at index 1 once only.
    ''' </summary>
    Public Function Units_Browse_Mode(ByVal CurrentID As String, ByRef CurrentName As String) As SearchableDataTable

        Dim UnitsNotInSub As New SearchableDataTable
        Dim MyConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
        Dim MyCommand As New SqlClient.SqlCommand("SELECT * FROM VW_UNITS", MyConnection)

        ' CurrentName is returned to the caller through ByRef. It reads Parent_Unit from the
        ' current row again, not from the CurrentID argument. This runs before the connection
        ' opens, so an empty table throws here with nothing opened.
        CurrentName = SubDataset.Find("Subject", "UNIT_CODE", "UNIT", SubDataset.Tables("Subject").Rows(SubBind.CurrencyManager.Position)("Parent_Unit")).Label

        MyConnection.Open()

        Dim DataReader As SqlClient.SqlDataReader = MyCommand.ExecuteReader

        Try

            UnitsNotInSub.Clear()
            Dim ColumnDescription As New DataColumn("Name")
            Dim ColumnKey As New DataColumn("Key")
            Try
                UnitsNotInSub.Columns.Add(ColumnDescription)
                UnitsNotInSub.Columns.Add(ColumnKey)

            Catch

            End Try

            Dim RowCurrent As DataRow = UnitsNotInSub.NewRow

            RowCurrent.Item("Name") = String.Empty
            RowCurrent.Item("Key") = String.Empty
            UnitsNotInSub.Rows.Add(RowCurrent)

            RowCurrent = UnitsNotInSub.NewRow
            RowCurrent("Name") = CurrentName
            RowCurrent("Key") = CurrentID
            UnitsNotInSub.Rows.Add(RowCurrent)

            'SQLDataReader is the reader
            If DataReader.HasRows Then
                While DataReader.Read()
                    ' Skips the current parent, which was already added as the second row.
                    If DataReader("UNIT_CODE").ToString <> CurrentID Then
                        RowCurrent = UnitsNotInSub.NewRow
                        RowCurrent("Name") = DataReader("UNIT").ToString
                        RowCurrent("Key") = DataReader("UNIT_CODE").ToString
                        UnitsNotInSub.Rows.Add(RowCurrent)
                    End If
                End While
            End If
            DataReader.Close()
            MyConnection.Close()

        Catch

            DataReader.Close()
            MyConnection.Close()
        End Try

        Return UnitsNotInSub
    End Function

    ''' <summary>
    ''' EditButton's text selects the mode: "Save" commits the current row, and any other text tries
    ''' to enter edit mode.
    ''' </summary>
    Private Sub SaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditButton.Click

        If EditButton.Text = "Save" Then

            Try
                ' The shown parent name is mapped to its Key through UnitTable, and the key is
                ' written into Parent_Unit. Each combo's text is copied into the current row
                ' explicitly, before EndEdit commits it.
                InsertIntoBind(SubBind.Current, "Parent_Unit", UnitTable.FindRowByColumn("Name", "Key", ParentUnitComboBox.Text).Label)

                InsertIntoBind(SubBind.Current, "COMPULSORY", CompulsoryComboBox.Text)
                InsertIntoBind(SubBind.Current, "Level", YearComboBox.Text)
                InsertIntoBind(SubBind.Current, "TERM", TermComboBox.Text)
                InsertIntoBind(SubBind.Current, "PREREQUISITE", PrerequisiteComboBox.Text)

                ' EndEdit must come before Update; otherwise the pending edit is not yet in the
                ' table and is not sent.
                SubBind.EndEdit()
                SubAdapter.Update(SubDataset.Tables("Subject"))

                ' Clearing and refilling re-reads the saved rows from the server and raises
                ' ListChanged, which rebuilds the quick-select list.
                SubDataset.Tables("Subject").Clear()
                SubAdapter.Fill(SubDataset.Tables("Subject"))

                UnitLevelTable.Clear()
                UnitLevelsAdaptor.Fill(UnitLevelTable)

                With PrerequisiteComboBox.Items

                    .Clear()
                    .Add(String.Empty)
                    For Each OrderDataRow As DataRow In UnitLevelTable.Rows
                        .Add(OrderDataRow.Item("CODE"))
                    Next
                End With
            Catch ex As Exception
                ' On any failure the form stays in Save state with navigation, add and delete
                ' still disabled, so the user can correct the values and save again.
                MessageDialogs.CreateMessage("Error occured:" & Environment.NewLine & "There are no subjects in this unit.", 3, 0, False, DialogResult.OK)
                Exit Sub
            End Try

            ' Back to browse state: the panel is locked and navigation, quick-select, add and
            ' delete are enabled again.
            SubNavigator.Enabled = True
            EditButton.Text = "Edit"
            MainPanel.Enabled = False
            Cmb_Select_Subjects.Enabled = True
            AddButton.Enabled = True
            DeleteButton.Enabled = True

            Populate_Quick_Select()

        Else
            ' When CanSort is not set, editing needs CanEdit and also a true result from
            ' Main.CheckInSession. When CanSort is set, neither is checked.
            If Not MyPermissions.CanSort Then
                If MyPermissions.CanEdit Then
                    If Not Main.CheckInSession(SubBind, SubDataset, "Subject") Then
                        MessageDialogs.CreateMessage("You do not have write permissions to this form.", 0, 0, False, DialogResult.OK)
                        Exit Sub
                    End If
                Else
                    MessageDialogs.CreateMessage("You do not have write permissions to this form.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            End If

            If SubBind.Count = 0 Then MessageDialogs.CreateMessage("There are no subjects in this unit.", 3, 0, False, DialogResult.OK) : Exit Sub

            Dim MyConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
            ' Finds other subjects whose PREREQUISITE equals this subject's ID. The ID goes in as
            ' a parameter, not as part of the SQL text.
            Dim MYA = New SqlClient.SqlDataAdapter("SELECT PREREQUISITE FROM SUBJECT WHERE PREREQUISITE = @SubjectID", MyConnection)
            MYA.SelectCommand.Parameters.AddWithValue("@SubjectID", SubjectIdTextBox.Text)
            Dim CDataset As New SchemaLoadedDataSet(Main.GetFilePath)
            MYA.Fill(CDataset.Tables("C_Mark"))

            ' A subject used as a prerequisite opens with its ID, name, compulsory and year fields
            ' locked, and all other fields editable. Otherwise everything is editable. Both
            ' branches switch to Save state and load the full unit list.
            If CDataset.Tables("C_Mark").Rows.Count > 0 Then
                MessageDialogs.CreateMessage("The ID can not be edited.", 3, 0, False, DialogResult.OK)
                MainPanel.Enabled = True
                SubjectIdTextBox.Enabled = False
                NameTextBox.Enabled = False
                CompulsoryComboBox.Enabled = False
                YearComboBox.Enabled = False
                SubNavigator.Enabled = False
                UnitTable = Units_Add_Mode()
                ParentUnitComboBox.DataSource = UnitTable
                EditButton.Text = "Save"
                Cmb_Select_Subjects.Enabled = False
                AddButton.Enabled = False
                DeleteButton.Enabled = False
            Else
                MainPanel.Enabled = True
                SubjectIdTextBox.Enabled = True
                NameTextBox.Enabled = True
                CompulsoryComboBox.Enabled = True
                YearComboBox.Enabled = True
                SubNavigator.Enabled = False
                UnitTable = Units_Add_Mode()
                ParentUnitComboBox.DataSource = UnitTable
                EditButton.Text = "Save"
                Cmb_Select_Subjects.Enabled = False
                AddButton.Enabled = False
                DeleteButton.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes a string into the named column of the given row view. SubBind.Current arrives as
    ''' Object and is converted to DataRowView on the call.
    ''' </summary>
    Public Sub InsertIntoBind(ByRef MyRow As DataRowView, ByVal MyColumn As String, ByVal Value As String)
        MyRow.Item(MyColumn) = Value
    End Sub
    Private Sub Quick_Select_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles Cmb_Select_Subjects.SelectedIndexChanged
        ' SubBind's position is set to the Ticks value of Find's result, converted to Integer.
        ' This raises PositionChanged, which refreshes the parent unit and compulsory fields.
        SubBind.Position = CInt(SubDataset.Find("Subject", "Name", "Name", Cmb_Select_Subjects.Text).Ticks)

    End Sub

    ''' <summary>
    ''' Lists the Name of every subject the binding holds in the quick-select combo. The list is
    ''' cleared first, so the calls after a load, a save and each list change do not repeat names.
    ''' </summary>
    Private Sub Populate_Quick_Select()
        ' The list is cleared first, so repeated calls after a load, a save and each list change
        ' do not repeat names.
        Cmb_Select_Subjects.Items.Clear()
        For Each Subject As DataRowView In SubBind
            Cmb_Select_Subjects.Items.Add(Subject("Name"))
        Next
    End Sub

    ''' <summary>
    ''' Runs on every change to SubBind's list, including the clears and refills in Load and
    ''' SaveClick.
    ''' </summary>
    Private Sub Binding_Changed(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) _
                Handles SubBind.ListChanged

        CompulsoryComboBox.Text = SubDataset.Find("Subject", "ID", "COMPULSORY", SubjectIdTextBox.Text).Label

        Populate_Quick_Select()

        ' Edit and Delete stay enabled only while at least one subject is listed.
        If SubBind.Count > 0 Then

            EditButton.Enabled = True
            DeleteButton.Enabled = True

        Else
            EditButton.Enabled = False
            DeleteButton.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' On an empty table or an invalid position, the empty Catch leaves UnitTable as it was and the
    ''' parent name blank.
    ''' </summary>
    Private Sub SubBind_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles SubBind.PositionChanged
        Dim ParentUnitName As String = String.Empty

        Try

            UnitTable = Units_Browse_Mode(SubDataset.Tables("Subject").Rows(SubBind.CurrencyManager.Position)("Parent_Unit"), ParentUnitName)

        Catch ex As Exception

        End Try

        ParentUnitComboBox.DataSource = UnitTable
        ParentUnitComboBox.Text = ParentUnitName

        CompulsoryComboBox.Text = SubDataset.Find("Subject", "ID", "COMPULSORY", SubjectIdTextBox.Text).Label
    End Sub

    ''' <summary>
    ''' The permission rule matches SaveClick but uses the CanGroup and CanRefresh flags. A subject
    ''' that another subject names as a prerequisite is refused before any confirmation is asked.
    ''' </summary>
    Private Sub Btn_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

        If Not MyPermissions.CanGroup Then
            If MyPermissions.CanRefresh Then
                If Not Main.CheckInSession(SubBind, SubDataset, "Subject") Then
                    MessageDialogs.CreateMessage("You do not have write permissions to this form.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                MessageDialogs.CreateMessage("You do not have write permissions to this form.", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        Dim MyConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
        Dim MYA = New SqlClient.SqlDataAdapter("SELECT PREREQUISITE FROM SUBJECT WHERE PREREQUISITE = @SubjectID", MyConnection)
        MYA.SelectCommand.Parameters.AddWithValue("@SubjectID", SubjectIdTextBox.Text)
        Dim CDataset As New SchemaLoadedDataSet(Main.GetFilePath)

        MYA.Fill(CDataset.Tables("C_Mark"))

        If CDataset.Tables("C_Mark").Rows.Count > 0 Then
            MessageDialogs.CreateMessage("This subject is a prerequisite for other subjects and can not be deleted.", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If

        If SubBind.Count <> 0 Then
            Dim MyResult As DialogResult = DialogResult.No
            MessageDialogs.CreateMessage("Are you sure you want to delete this subject?", 1, 0, True, MyResult)
            If MyResult = DialogResult.No Then Exit Sub
            Dim DelRow As DataRowView = CType(SubBind.Current, DataRowView)
            Try
                ' RemoveCurrent only marks the row deleted in SubDataset, and Update sends the
                ' DELETE. If Update fails, the row is restored locally.
                SubBind.RemoveCurrent()
                SubAdapter.Update(SubDataset.Tables("Subject"))
                ' Called directly so the parent-unit and compulsory fields follow the row that
                ' becomes current after the removal.
                SubBind_PositionChanged(SubBind, EventArgs.Empty)

            Catch ex As Exception
                ' After the row is restored, a message is shown and Main.CreateDump is called.
                DelRow.Row.RejectChanges()
                MessageDialogs.CreateMessage("Delete unsuccessful.", 3, 0, False, DialogResult.OK)
                Main.CreateDump()
            End Try
        Else
            MessageDialogs.CreateMessage("There are no subjects in this unit.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Needs the CanZoom flag. AddNew adds a blank row, and the form enters Save state with the
    ''' full unit list. Unlike edit mode, PrerequisiteComboBox is explicitly enabled here.
    ''' </summary>
    Private Sub Btn_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddButton.Click
        If Not MyPermissions.CanZoom Then
            MessageDialogs.CreateMessage("You do not have write permissions to this form.", 0, 0, False, DialogResult.OK)
            Exit Sub
        End If
        SubBind.AddNew()
        MainPanel.Enabled = True
        SubjectIdTextBox.Enabled = True
        NameTextBox.Enabled = True
        CompulsoryComboBox.Enabled = True
        PrerequisiteComboBox.Enabled = True
        YearComboBox.Enabled = True
        SubNavigator.Enabled = False
        UnitTable = Units_Add_Mode()
        ParentUnitComboBox.DataSource = UnitTable
        EditButton.Text = "Save"
        Cmb_Select_Subjects.Enabled = False
        AddButton.Enabled = False
        DeleteButton.Enabled = False
    End Sub
    Private Sub RowUpdate(ByVal sender As Object, _
                ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) _
                Handles SubAdapter.RowUpdating
        ' Raised for each row SubAdapter sends during Update, before its command runs.
        ' Main.TimeStamp gets the row's text, the row and the event arguments.
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub
    Private Sub Txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WeightTextBox.Validating, _
                                                PassMarkTextBox.Validating, TestScorePercentTextBox.Validating
        ' The weight, pass mark and test-score text boxes share one validator, and
        ' Main.ValidateField receives the "Subject" table name with each.
        Main.ValidateField(sender, e, "Subject")
    End Sub

End Class
