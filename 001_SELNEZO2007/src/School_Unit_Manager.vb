' Maintains the school unit records of the xSchool_Units table through one bound form: MyAdapter
' fills MyDataset, MyBinding feeds the text boxes and the navigator, and Save and Delete write
' back through commands generated by a SqlCommandBuilder. Two lookup tables drive the combos:
' SchoolTable lists unit types for Cmb_Unit, and Unit_Table lists candidate parents for Cmb_Parent
' and is refilled whenever Cmb_Unit changes. The form is either browsing, with MainPanel disabled
' and the browse SQL set, or editing after Add or Edit, with navigation locked and the alternate
' SQL set in SetSqlCommand, SetSqlUpdate and SetSqlSelect, until Save returns it to browsing.
' Start_Binding and Waiting_Add tell the combo handlers whether a change came from a record move,
' from activation or from the user, and each case updates Txt_Parent_ID differently. Set GetMode
' to True before the form loads to open it straight into adding a new record.
#Region " Imports "

Imports System.Data.SqlClient
Imports Important_String_Tables
Imports Key_String_Tables
Imports Main_Connectivity
Imports Main_Permissions
#End Region

Public Class School_Unit_Manager

#Region " Declarations "
    ''' <summary>
    ''' Backing field of GetMode; True asks Load to open the form in add mode, and Load resets it to
    ''' False after reading it, so later loads browse.
    ''' </summary>
    Private Mode_ As Boolean

    ' SQL Variables
    Private SqlMain2 As SqlConnection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
    ''' <summary>
    ''' Fills MyDataset's xSchool_Units table; Save and Delete attach a SqlCommandBuilder to it so
    ''' the write commands are generated from Sql_Statements, and its RowUpdating event is handled
    ''' at the end of the class.
    ''' </summary>
    Private WithEvents MyAdapter As SqlDataAdapter = New SqlDataAdapter(Sql_Statements, SqlMain2)
    ''' <summary>
    ''' Dataset built from the schema at Main.GetFilePath; only its xSchool_Units table is filled
    ''' and bound here.
    ''' </summary>
    Private MyDataset As SchemaLoadedDataSet = New SchemaLoadedDataSet(CStr(My.Forms.Main.GetFilePath))
    ''' <summary>
    ''' The text boxes bind through this source, so its Position is the current record;
    ''' PositionChanged resyncs the combos on every move.
    ''' </summary>
    Private WithEvents MyBinding As BindingSource = New BindingSource(MyDataset, xSchool_Units)
    Private WithEvents MyBindingNavigator As BindingNavigator = New BindingNavigator(MyBinding)
    ''' <summary>
    ''' Quick-selection list of each record's Field_UnitID; it is created here and added to the form
    ''' in Load.
    ''' </summary>
    Private WithEvents Cmb_Select_Units As ComboBox = New ComboBox
    Dim Tt As ToolTip = New ToolTip

    ' Table Holder
    Private SchoolTable As SearchableDataTable = New SearchableDataTable
    ''' <summary>
    ''' Lookup behind Cmb_Parent with columns Field1 and Field_ParentID, cleared and refilled by
    ''' Cmb_Unit_SelectedIndexChanged for the selected unit type.
    ''' </summary>
    Private Unit_Table As SearchableDataTable = New SearchableDataTable

    ''' <summary>
    ''' True only while MyBinding_PositionChanged runs; Cmb_Unit_SelectedIndexChanged then reads the
    ''' parent ID from the database, and the Cmb_Parent handlers leave Txt_Parent_ID alone.
    ''' </summary>
    Dim Start_Binding As Boolean = False
    ''' <summary>
    ''' True from Load until the first Activated, and while each Activated resets the combos.
    ''' Meanwhile the parent combo handlers leave Txt_Parent_ID alone.
    ''' </summary>
    Dim Waiting_Add As Boolean = False

    ''' <summary>
    ''' Captured once when the form is created; the Add, Edit and Delete buttons gate on these
    ''' flags.
    ''' </summary>
    Private Perms As Main.UserPermissions = My.Forms.Main.GetPermissions
    ''' <summary>
    ''' These three hold the browse SQL set; Add and Edit swap in the _New and Update statements and
    ''' Save restores this set, so Cmb_Unit_SelectedIndexChanged runs different queries per mode,
    ''' while SetSqlSelect is read only in Load.
    ''' </summary>
    Private SetSqlCommand As String = Sql_SchoolUnits_Insert
    Private SetSqlUpdate As String = Sql_SchoolUnits_Update_Cur
    Private SetSqlSelect As String = Sql_SchoolUnits_Select_Parent

#End Region

#Region " Properties "

    Public Property GetMode() As Boolean
        Get
            Return Mode_
        End Get
        Set(ByVal value As Boolean)
            Mode_ = value
        End Set
    End Property

#End Region

#Region "   General  "

    Private Sub School_Unit_Manager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close lets My.Forms hand out a fresh instance next time, with new tables
        ' and a new connection.
        Me.Dispose()
    End Sub

    Private Sub School_Unit_Manager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' When Main.Fatal or Activate_Items.ClosingForms is set, the close goes ahead without the
        ' unsaved-change prompts.
        If My.Forms.Main.Fatal Then
            Exit Sub
        End If

        If My.Forms.Activate_Items.ClosingForms Then
            Exit Sub
        End If

        Dim Verify As DialogResult

        ' Committing the pending edit first lets HasChanges below see it; if the commit fails, Yes
        ' closes anyway and any other answer cancels the close.
        Try
            MyBinding.EndEdit()
        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("" + Environment.NewLine + "", 1, 0, True, Verify)
            If Verify = DialogResult.Yes Then
                Exit Sub
            End If
            e.Cancel = True
        End Try

        ' Answering Yes closes and drops the unsaved dataset changes; any other answer keeps the
        ' form open.
        If MyDataset.HasChanges() Then
            MessageDialogs.DisplayErrMessage("" + Environment.NewLine + "", 1, 0, True, Verify)
            If Verify = DialogResult.Yes Then
                e.Cancel = False
                Exit Sub
            End If
            e.Cancel = True
        End If
    End Sub

#Region " Form Loading handled with returned value regarding the GetMode boolean "

    Private Sub School_Unit_Manager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Held True through Load so combo events raised while binding and filling don't overwrite
        ' Txt_Parent_ID; Activated clears it.
        Waiting_Add = True

        ' Update Variable for special rights...
        Dim Perms As Main.UserPermissions = My.Forms.Main.GetPermissions

        Dim Startup As Boolean = False

        ' Startup copies the request and GetMode is reset, so only this load opens in add mode.
        If GetMode = True Then
            Startup = GetMode
            GetMode = False
        End If

        With MyBindingNavigator
            .Dock = DockStyle.Top
            ' Adding and deleting go through Btn_Add and Btn_Delete, which check permissions, so
            ' the navigator's own buttons are hidden.
            .AddNewItem.Visible = False
            .DeleteItem.Visible = False
        End With

        ' Format Combo for Quick Selection
        With Cmb_Select_Units
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' Places the quick-select combo 10 pixels in from the form's right edge; a 600-wide
            ' form with a 121-wide combo gives Left 469.
            .Left = Me.Width - .Width - 10
            'Tt( ToolTip object ), help like a tooltip for usage.
            Tt.SetToolTip(Cmb_Select_Units, "Quick Selection")
        End With

        Controls.Add(Cmb_Select_Units)
        Controls.Add(MyBindingNavigator)

        ' Obtain listing of all ID numbers and fname lname.
        Dim tbCommand As SqlCommand = New SqlCommand(SetSqlSelect, SqlMain2)
        Dim DataReader As SqlDataReader

        Try
            SqlMain2.Open()

            DataReader = tbCommand.ExecuteReader

            ' Populate with every single field.  Fill datasets
            SchoolTable.Rows.Clear()

            ' Bind with parent table
            Dim Column1 As New DataColumn("Field1")
            Dim Column2 As New DataColumn("Field2")
            ' A DataColumn can belong to only one table, so Unit_Table gets its own "Field1"
            ' column object instead of reusing Column1.
            Dim Column4 As New DataColumn("Field1")
            Dim Column3 As New DataColumn("Field3")
            Dim Column5 As New DataColumn(Field_ParentID)

            SchoolTable.Columns.Add(Column1)
            SchoolTable.Columns.Add(Column2)
            SchoolTable.Columns.Add(Column3)

            ' Bind with parent table
            Unit_Table.Columns.Add(Column4)
            Unit_Table.Columns.Add(Column5)

            ' Reader columns map by position, 0 to Field3, 1 to Field1 and 2 to Field2, so the
            ' query's column order must match this.
            Do While (DataReader.Read())
                Dim NewRow As DataRow = SchoolTable.NewRow

                With SchoolTable
                    NewRow.Item("Field2") = DataReader(2)
                    NewRow.Item("Field1") = DataReader(1)
                    NewRow.Item("Field3") = DataReader(0)
                End With
                SchoolTable.Rows.Add(NewRow)
            Loop
            SqlMain2.Close()
        Catch ex As Exception
            ' A failure is reported and dumped, and loading continues with whatever rows were
            ' read.
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                          "please see help.", 3, 0, False, DialogResult.OK)

            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
        End Try

        ' Connect commands
        Try
            ' Connect Table to Form.
            Txt_Name.DataBindings.Add(Binder, MyBinding, Field_UnitID)
            Txt_Max_Unit.DataBindings.Add(Binder, MyBinding, FieldTimesPer)
            Txt_ID.DataBindings.Add(Binder, MyBinding, Field_ID)

            Txt_Complete.DataBindings.Add(Binder, MyBinding, FieldMaxCredit)
            Txt_Min.DataBindings.Add(Binder, MyBinding, FieldMinCredit)

            ' Txt_Unit_ID is bound here but also set directly from SchoolTable by PositionChanged,
            ' Btn_Add_Click and Cmb_Unit_SelectedIndexChanged.
            Txt_Unit_ID.DataBindings.Add(Binder, MyBinding, "Field3")

            ' Cmb_Unit shows SchoolTable's Field1; the other columns are later read back by
            ' matching that text.
            Cmb_Unit.DataSource = SchoolTable
            Cmb_Unit.DisplayMember = "Field1"

            Txt_Parent_ID.DataBindings.Add(Binder, MyBinding, Field_ParentID)

            Cmb_Parent.DataSource = Unit_Table
            Cmb_Parent.DisplayMember = "Field1"

            Txt_Hierachy.DataBindings.Add(Binder, MyBinding, Field_unit_hier)
        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                         "please see help.", 3, 0, False, DialogResult.OK)
            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
        End Try
        ' In add mode the adapter isn't filled here, so the binding holds only the new row.
        If Startup = True Then
            MyBinding.AddNew()
            ' Make it so they can add a new School unit
            Btn_Add.Enabled = False
            Btn_Delete.Enabled = False
            Btn_Edit.Enabled = False
            Btn_Save.Enabled = True
        Else
            Try
                ' Browse mode loads all records, disables the panel so fields stay read-only until
                ' Add or Edit, and builds the quick-select list from the loaded rows.
                MyAdapter.Fill(MyDataset.Tables(xSchool_Units))

                MainPanel.Enabled = False

                Populate_Quick_Select()

            Catch ex As Exception
                MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                              "please see help.", 3, 0, False, DialogResult.OK)
                My.Forms.Main.CreateDump()
                My.Forms.Main.ClearStatusMessage()
            End Try

        End If
    End Sub

    Private Sub MyBinding_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBinding.PositionChanged
        ' Setting Cmb_Unit.Text below can fire Cmb_Unit_SelectedIndexChanged; this flag makes it
        ' fetch the parent ID from the database and keeps the Cmb_Parent handlers off
        ' Txt_Parent_ID.
        Start_Binding = True

        Try
            ' If GetUnitID throws, the unit ID is blanked and the combos are left unchanged.
            Txt_Unit_ID.Text = GetUnitID(Txt_Name.Text, SchoolTable)
        Catch ex As Exception
            Txt_Unit_ID.Text = String.Empty
        End Try

        If Txt_Unit_ID.Text <> String.Empty Then
            Cmb_Unit.Text = SchoolTable.FindRowByColumn("Field3", "Field1", Txt_Unit_ID.Text).Label

            ' In browse mode Cmb_Parent is DropDown, so an empty parent ID can show as blank text;
            ' in DropDownList mode the lookup below runs instead.
            If Txt_Parent_ID.Text = String.Empty And Cmb_Parent.DropDownStyle = ComboBoxStyle.DropDown Then
                Cmb_Parent.Text = String.Empty
            Else
                Cmb_Parent.Text = Unit_Table.FindRowByColumn(Field_ParentID, "Field1", Txt_Parent_ID.Text).Label
            End If
        End If

        Start_Binding = False
    End Sub

    ''' <summary>
    ''' Goes from a unit name to a unit-type ID in two lookups: a freshly filled unit table gives
    ''' the name's Field_unit_hier, and MyTable's row whose Field2 equals that number gives its
    ''' Field3. With hierarchy 3 and a row holding Field2 "3" and Field3 "12", it returns "12".
    ''' </summary>
    Public Function GetUnitID(ByVal UnitName As String, ByVal MyTable As SearchableDataTable) As String
        Dim SqlMain3 As SqlConnection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        Dim UnitAdapter As SqlDataAdapter
        UnitAdapter = New SqlDataAdapter(Sql_SchoolUnits_Select, SqlMain3)

        Dim UnitDS As SchemaLoadedDataSet = New SchemaLoadedDataSet(CStr(My.Forms.Main.GetFilePath))
        ' Fill runs outside the Try, so a database error reaches the caller instead of returning
        ' an empty string.
        UnitAdapter.Fill(UnitDS.Tables(xSchool_Units))

        Dim Unit_Hier As Integer
        Dim UnitID As String

        ' A missing name, a non-numeric hierarchy or no matching Field2 row each give an empty
        ' string.
        Try
            Unit_Hier = CInt(UnitDS.FindRowByColumn(xSchool_Units, Field_UnitID, Field_unit_hier, UnitName).Label)
            UnitID = MyTable.FindRowByColumn("Field2", "Field3", CStr(Unit_Hier)).Label
        Catch ex As Exception
            UnitID = String.Empty
        End Try

        Return UnitID
    End Function

    ' Fills a combo box with the corresponding passed arguements for all the rows of a specified table.
    Public Sub Populate_Quick_Select()
        Dim I As Long = 1

        Try
            ' Nuance to fix the repeating items.
            Me.Cmb_Select_Units.Items.Clear()
            ' Cycle through the rows
            Do While (I <= MyDataset.Tables(xSchool_Units).Rows.Count)
                ' Items are added in dataset row order, which lets the quick-select handler map
                ' the chosen text back to a binding position.
                Me.Cmb_Select_Units.Items.Add(MyDataset.Tables(xSchool_Units).Rows(CInt(I - 1)).Item(Field_UnitID))

                I += 1
            Loop
        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                          "please see help.", 3, 0, False, DialogResult.OK)
            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
        End Try

    End Sub

    ' Passing everything to the Main form.
    Private Sub School_Unit_Manager_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each activation hands this form's adapter, dataset and binding to Main, so Main's shared
        ' menu actions act on the child form activated last.
        My.Forms.Main.MakeInactiveMenuItem.Enabled = True

        ' Set connections of error pages..
        My.Forms.Main.GetChildAdapter = MyAdapter
        My.Forms.Main.GetChildDataSet = MyDataset
        My.Forms.Main.GetChildBind = MyBinding

        ' Set again so the combo handlers below leave Txt_Parent_ID alone, as on a record move.
        Waiting_Add = True
        ' Resyncs both combos with the bound IDs; changing Cmb_Unit.Text can fire its handler,
        ' which reloads Unit_Table.
        Cmb_Unit.Text = SchoolTable.FindRowByColumn("Field3", "Field1", Txt_Unit_ID.Text).Label
        Cmb_Parent.Text = Unit_Table.FindRowByColumn(Field_ParentID, "Field1", Txt_Parent_ID.Text).Label

        ' Cleared once the combos are set, so user picks in Cmb_Parent update Txt_Parent_ID.
        Waiting_Add = False

    End Sub

#End Region

#End Region

#Region " Special User need "

#Region " Quick Movement "

    ''' <summary>
    ''' Wired to SelectedValueChanged despite its name.
    ''' </summary>
    Private Sub Cmb_Select_Units_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Select_Units.SelectedValueChanged
        ' The matching row's Ticks is used as the row index; it equals the binding position as
        ' long as the binding is neither sorted nor filtered.
        MyBinding.Position = CInt(MyDataset.FindRowByColumn(xSchool_Units, Field_UnitID, Field_UnitID, Cmb_Select_Units.Text).Ticks)
    End Sub

#End Region

    Private Sub Btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Add.Click
        ' CanZoom is the flag that permits adding.
        If Perms.CanZoom Then

            ' The new row stays pending until Save; locking quick-select and the navigator keeps
            ' the user from moving off it.
            MyBinding.AddNew()

            Cmb_Select_Units.Enabled = False
            MainPanel.Enabled = True

            Btn_Save.Enabled = True

            Btn_Add.Enabled = False
            Btn_Edit.Enabled = False
            Btn_Delete.Enabled = False

            ' DropDownList limits the parent to entries in Unit_Table while editing; Save sets it
            ' back to DropDown.
            Cmb_Parent.DropDownStyle = ComboBoxStyle.DropDownList

            ' Seeds the new row's parent ID from the parent currently shown.
            Txt_Parent_ID.Text = Unit_Table.FindRowByColumn("Field1", Field_ParentID, Cmb_Parent.Text).Label

            With MyBindingNavigator
                ' Add Controls to selector.
                .MoveFirstItem.Enabled = False
                .MoveLastItem.Enabled = False
                .MoveNextItem.Enabled = False
                .MovePreviousItem.Enabled = False
            End With

            ' --------------------------------------------------------------------------------------

            ' Field Assignments
            SetSqlCommand = Sql_SchoolUnits_Insert_New
            SetSqlUpdate = Sql_SchoolUnits_Update
            SetSqlSelect = Sql_SchoolUnits_Select_New

            ' Refreshes SchoolTable so unit types added elsewhere are listed, and reselects the
            ' current type by its row position.
            Update_Unit()

            ' --------------------------------------------------------------------------------------
            Txt_Unit_ID.Text = SchoolTable.FindRowByColumn("Field1", "Field3", Cmb_Unit.Text).Label
            Txt_Hierachy.Text = SchoolTable.FindRowByColumn("Field1", "Field2", Cmb_Unit.Text).Label
        Else
            MessageDialogs.DisplayErrMessage("You do not have the proper access to update a record.", 0, 0, False, DialogResult.OK)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every Cmb_Unit change, whether from the user, a record move, activation or
    ''' Update_Unit; it reloads Unit_Table with the parents for the chosen type, then sets
    ''' Txt_Unit_ID and Txt_Hierachy.
    ''' </summary>
    Private Sub Cmb_Unit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Unit.SelectedIndexChanged

        Dim ColRecord As New DataColumn("Field1")

        Try

            ' Hierarchy Selection from Table
            Dim I As Integer = 0
            Dim J As Integer = 0
            Dim MyRecord As SqlParameter = New SqlParameter("@indexer", SqlDbType.Int)

            Do While (I < SchoolTable.Rows.Count)
                If SchoolTable.Rows(I).Item("Field1") = Cmb_Unit.Text Then
                    J = I
                    Exit Do
                End If

                I += 1
            Loop

            If I < SchoolTable.Rows.Count Then
                ' The chosen type's Field2 is passed as @indexer; a matching row holding Field2
                ' "4" queries with @indexer 4.
                MyRecord.Value = CInt(SchoolTable.Rows(I).Item("Field2"))

                Dim I_Command As SqlCommand = New SqlCommand(SetSqlCommand, SqlMain2)
                Dim U_Command As SqlCommand = New SqlCommand(SetSqlUpdate, SqlMain2)
                ' NameParam is named "Field1", so the SetSqlUpdate text must use that parameter
                ' name.
                Dim NameParam As SqlParameter = New SqlParameter("Field1", SqlDbType.NVarChar)
                Dim DataReader As SqlDataReader

                NameParam.Value = Txt_Name.Text
                U_Command.Parameters.Add(NameParam)

                I_Command.Parameters.Add(MyRecord)

                SqlMain2.Open()
                ' Reader columns 0 and 1 become Field1 and Field_ParentID of each Unit_Table row.
                DataReader = I_Command.ExecuteReader

                Unit_Table.Rows.Clear()
                While (DataReader.Read)
                    Dim NewRow As DataRow = Unit_Table.NewRow
                    With Unit_Table
                        NewRow.Item("Field1") = DataReader(0).ToString
                        NewRow.Item(Field_ParentID) = DataReader(1).ToString
                    End With
                    Unit_Table.Rows.Add(NewRow)
                End While
                ' An open reader blocks other commands on the same connection, so it is closed
                ' before ExecuteScalar runs.
                DataReader.Close()

                ' Only on record moves is the parent ID read from the database for Txt_Name.Text;
                ' any error there is ignored and the bound value stays.
                If Start_Binding Then
                    Try
                        Txt_Parent_ID.Text = CStr(U_Command.ExecuteScalar)
                        Cmb_Parent.Text = Unit_Table.FindRowByColumn(Field_ParentID, "Field1", Txt_Parent_ID.Text).Label
                    Catch

                    End Try
                End If

                SqlMain2.Close()
            End If

            Txt_Unit_ID.Text = SchoolTable.FindRowByColumn("Field1", "Field3", Cmb_Unit.Text).Label
            Txt_Hierachy.Text = SchoolTable.FindRowByColumn("Field1", "Field2", Cmb_Unit.Text).Label
            Cmb_Parent.Refresh()

            Try
                ' Only a user pick copies Cmb_Parent's entry into Txt_Parent_ID; record moves and
                ' activation keep the bound ID.
                If Start_Binding = False And Waiting_Add = False Then
                    Txt_Parent_ID.Text = Unit_Table.FindRowByColumn("Field1", Field_ParentID, Cmb_Parent.Text).Label
                End If
            Catch
            End Try

        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                                  "please see help.", 3, 0, False, DialogResult.OK)
            ' Closing here keeps the shared connection reusable by the next handler that opens it.
            If SqlMain2.State = ConnectionState.Open Then
                SqlMain2.Close()
            End If
            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
        End Try
    End Sub

    Private Sub Cmb_Unit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Unit.TextChanged

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click

        ' CanGroup allows deleting outright; otherwise CanRefresh and Main.CheckInSession for this
        ' record must both pass.
        If Perms.CanGroup = False Then
            If Perms.CanRefresh Then
                If My.Forms.Main.CheckInSession(MyBinding, MyDataset, xSchool_Units) = False Then
                    MessageDialogs.DisplayErrMessage("You do not have the proper access to update a record.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                MessageDialogs.DisplayErrMessage("You do not have the proper access to update a record.", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        Dim DataRec As Long = -1
        ' Looks for any record whose Field_ParentID equals this record's ID; a non-negative Ticks
        ' means one exists, so the delete is refused.
        DataRec = MyDataset.FindRowByColumn(xSchool_Units, Field_ParentID, Field_UnitID, Txt_ID.Text).Ticks

        If DataRec >= 0 Then
            MessageDialogs.DisplayErrMessage("Must first select the specific 'record' (ie: unit type or Parent unit)" + _
            Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' Check whether there is another Unit Type to Delete
        Dim SqlMain3 As SqlConnection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        ' Second dependency check in the database, keyed by this unit's name; any returned row
        ' stops the delete, while a read error is only reported and the delete goes on.
        Dim RecordCheck As SqlCommand = New SqlCommand(Sql_SchoolUnits_Select_Child, SqlMain3)
        Dim CheckUID As SqlParameter = New SqlParameter(Param_ParentID, SqlDbType.NVarChar)

        ' Open Connection
        Try
            ' Pass value from form
            CheckUID.Value = Txt_Name.Text
            RecordCheck.Parameters.Add(CheckUID)

            SqlMain3.Open()
            Dim ReturnedValue As SqlDataReader = RecordCheck.ExecuteReader
            If ReturnedValue.HasRows Then
                MessageDialogs.DisplayErrMessage("You must first delete any unit dependent on this unit.  They can be deleted " & _
                 "only if they are not parent of another unit." + Chr(151) + _
                 " please see help.", 3, 0, False, DialogResult.OK)
                ReturnedValue.Close()
                SqlMain3.Close()
                Exit Sub
            End If
        Catch
            MessageDialogs.DisplayErrMessage("Error while reading the data." & _
                    Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
        End Try
        SqlMain3.Close()

        ' Check Current Records Number
        If MyBinding.Count < 1 Then
            MessageDialogs.DisplayErrMessage("Cannot delete " + SchoolTPluralMessage + " when there are none.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dim NameQuery As New SqlCommand(Sql_SchoolUnits_Select_Name, SqlMain2)
        Dim Result As String = String.Empty

        Try ' See name on the list box of Unit type is same than the one on the list box of units
            SqlMain2.Open()
            ' The name query takes no parameters; if its single result equals this unit's name,
            ' the delete is refused.
            Result = CStr(NameQuery.ExecuteScalar)
            SqlMain2.Close()
        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                          "please see help.", 3, 0, False, DialogResult.OK)
            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
            Exit Sub
        End Try

        If Result = Txt_Name.Text Then
            MessageDialogs.DisplayErrMessage("Cannot update a unit that is tied to a parent unit." + _
            Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        Dim Verify As DialogResult = DialogResult.No
        ' Verify starts as No, so a dialog that leaves it unchanged cancels the delete.
        MessageDialogs.DisplayErrMessage("Are you sure you want to delete this record?", 1, 0, True, Verify)

        If Verify = DialogResult.No Then
            Exit Sub
        Else
            ' Code to delete selected record
            MyBinding.RemoveCurrent()

            ' Save changes back to table
            Dim DeleteBuilder As SqlCommandBuilder = New SqlCommandBuilder(MyAdapter)

            ' The builder attached to MyAdapter also generates the DELETE command that Update
            ' needs for the removed row.
            MyAdapter.UpdateCommand = DeleteBuilder.GetUpdateCommand
            MyAdapter.Update(MyDataset.Tables(xSchool_Units))
            ' After the delete the view returns to the first record and the quick-select list is
            ' rebuilt without the removed unit.
            MyBinding.Position = 0
            Populate_Quick_Select()

        End If
    End Sub

    Private Sub Btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Save.Click
        Try
            Dim Rempos As Long = MyBinding.Position
            ' The three derived boxes are enabled only for the loop below, since disabled controls
            ' cannot take focus.
            Txt_Parent_ID.Enabled = True
            Txt_Unit_ID.Enabled = True
            Txt_Hierachy.Enabled = True

            ' Focusing each panel control in turn runs their validation and pushes each box's text
            ' into its bound column before EndEdit.
            For Each Control As Control In MainPanel.Controls
                Control.Focus()
            Next

            Txt_Parent_ID.Enabled = False
            Txt_Unit_ID.Enabled = False
            Txt_Hierachy.Enabled = False

            ' EndEdit commits the current row; Update then sends every added, changed or deleted
            ' row, raising RowUpdating for each.
            MyBinding.EndEdit()

            Dim Update As SqlCommandBuilder = New SqlCommandBuilder(MyAdapter)

            MyAdapter.UpdateCommand = Update.GetUpdateCommand
            MyAdapter.Update(MyDataset.Tables(xSchool_Units))

            ' Save/Exit mode
            MainPanel.Enabled = False
            ' Back in DropDown style, PositionChanged can blank Cmb_Parent for units without a
            ' parent.
            Cmb_Parent.DropDownStyle = ComboBoxStyle.DropDown

            ' Button Status
            Btn_Save.Enabled = False
            Btn_Add.Enabled = True
            Btn_Delete.Enabled = True
            Btn_Edit.Enabled = True
            Cmb_Select_Units.Enabled = True

            With MyBindingNavigator
                ' Add Controls to selector.
                .MoveFirstItem.Enabled = True
                .MoveLastItem.Enabled = True
                .MoveNextItem.Enabled = True
                .MovePreviousItem.Enabled = True
            End With

            ' Field Assignments
            SetSqlCommand = Sql_SchoolUnits_Insert
            SetSqlUpdate = Sql_SchoolUnits_Update_Cur
            SetSqlSelect = Sql_SchoolUnits_Select_Parent

            ' Reloads SchoolTable now that the browse SQL set is back in place.
            Update_Unit()

        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem saving your data." + Chr(151) + _
                                          "please see help.", 3, 0, False, DialogResult.OK)
        End Try
        ' Runs even when saving failed, so the quick-select list follows whatever rows MyDataset
        ' now holds.
        Populate_Quick_Select()


    End Sub

    Private Sub Btn_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Edit.Click
        ' CanSort allows editing outright; otherwise CanEdit and Main.CheckInSession must both
        ' pass.
        If Perms.CanSort = False Then
            If Perms.CanEdit Then
                If My.Forms.Main.CheckInSession(MyBinding, MyDataset, xSchool_Units) = False Then
                    MessageDialogs.DisplayErrMessage("You do not have the proper access to update a record.", 0, 0, False, DialogResult.OK)
                    Exit Sub
                End If
            Else
                MessageDialogs.DisplayErrMessage("You do not have the proper access to update a record.", 0, 0, False, DialogResult.OK)
                Exit Sub
            End If
        End If

        Dim DataRec As Long = -1
        ' Editing is blocked by the same checks as Delete: a record whose parent is this one, a
        ' database child row for this name, or a name equal to the name query's result.
        DataRec = MyDataset.FindRowByColumn(xSchool_Units, Field_ParentID, Field_UnitID, Txt_ID.Text).Ticks

        If DataRec >= 0 Then
            MessageDialogs.DisplayErrMessage("Must first select the specific 'record' (ie: unit type or Parent unit)" + _
            Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' Check whether there is another Unit Type to Delete
        Dim SqlMain3 As SqlConnection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        Dim RecordCheck As SqlCommand = New SqlCommand(Sql_SchoolUnits_Select_Child, SqlMain3)
        Dim CheckUID As SqlParameter = New SqlParameter(Param_ParentID, SqlDbType.NVarChar)

        ' Open Connection
        Try
            ' Pass value from form
            CheckUID.Value = Txt_Name.Text
            RecordCheck.Parameters.Add(CheckUID)

            SqlMain3.Open()
            Dim ReturnedValue As SqlDataReader = RecordCheck.ExecuteReader
            If ReturnedValue.HasRows Then
                MessageDialogs.DisplayErrMessage("You must first delete any unit dependent on this unit.  They can be deleted " & _
                 "only if they are not parent of another unit." + Chr(151) + _
                 " please see help.", 3, 0, False, DialogResult.OK)
                ReturnedValue.Close()
                SqlMain3.Close()
                Exit Sub
            End If
        Catch
            MessageDialogs.DisplayErrMessage("Error while reading the data." & _
                    Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
        End Try
        SqlMain3.Close()

        Dim NameQuery As New SqlCommand(Sql_SchoolUnits_Select_Name, SqlMain2)
        Dim Result As String = String.Empty

        Try ' See name on the list box of Unit type is same than the one on the list box of units
            SqlMain2.Open()
            Result = CStr(NameQuery.ExecuteScalar)
            SqlMain2.Close()
        Catch ex As Exception
            MessageDialogs.DisplayErrMessage("There was a problem creating the data location." + Chr(151) + _
                                          "please see help.", 3, 0, False, DialogResult.OK)
            My.Forms.Main.CreateDump()
            My.Forms.Main.ClearStatusMessage()
            Exit Sub
        End Try

        If Result = Txt_Name.Text Then
            MessageDialogs.DisplayErrMessage("Cannot update a unit that is tied to a parent unit." + _
            Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If

        ' Edit mode mirrors Add without creating a row: panel enabled, parent limited to the list,
        ' navigation locked and the edit SQL set selected.
        If MyBinding.Count <> 0 Then
            MainPanel.Enabled = True
            Cmb_Parent.DropDownStyle = ComboBoxStyle.DropDownList

            ' Update allowed abilities
            Btn_Save.Enabled = True
            Btn_Add.Enabled = False
            Btn_Delete.Enabled = False
            Btn_Edit.Enabled = False
            Cmb_Select_Units.Enabled = False

            With MyBindingNavigator
                ' Add Controls to selector.
                .MoveFirstItem.Enabled = False
                .MoveLastItem.Enabled = False
                .MoveNextItem.Enabled = False
                .MovePreviousItem.Enabled = False
            End With

            ' Field Assignments
            SetSqlCommand = Sql_SchoolUnits_Insert_New
            SetSqlUpdate = Sql_SchoolUnits_Update
            SetSqlSelect = Sql_SchoolUnits_Select_New

            Update_Unit()

        Else
            MessageDialogs.DisplayErrMessage("There are no records to edit." & _
            Chr(151) + " please see help.", 3, 0, False, DialogResult.OK)
            Exit Sub
        End If
    End Sub

#End Region


#Region " Parent Entry Direct Changed "

    Private Sub Cmb_Parent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Parent.SelectedIndexChanged
        ' Copies the picked parent's ID only for user picks; empty text or a pick made while
        ' binding or activating is ignored.
        If Cmb_Parent.Text <> String.Empty And Start_Binding = False And Waiting_Add = False Then
            Txt_Parent_ID.Text = Unit_Table.FindRowByColumn("Field1", Field_ParentID, Cmb_Parent.Text).Label
        End If
    End Sub

    Private Sub Cmb_Parent_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Parent.SelectedValueChanged
        ' A negative Ticks means the shown text matches no Unit_Table entry, and a user change to
        ' such text clears the parent ID.
        Dim Indexer As Integer = CInt(Unit_Table.FindRowByColumn("Field1", Field_ParentID, Cmb_Parent.Text).Ticks)

        If Indexer < 0 And Start_Binding = False And Waiting_Add = False Then
            Txt_Parent_ID.Text = String.Empty
        End If

    End Sub

    Private Sub Cmb_Parent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Parent.TextChanged

    End Sub

#End Region


#Region " Special Code Block "

    Private Sub Lnk_Unit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lnk_Unit.LinkClicked
        Try
            ' Disposing the modal form lets My.Forms build a fresh Unit_Type_Manager next time;
            ' Update_Unit then reloads SchoolTable so type changes show in Cmb_Unit, and errors
            ' from either step are ignored.
            My.Forms.Unit_Type_Manager.ShowDialog()
            My.Forms.Unit_Type_Manager.Dispose()
            Update_Unit()

        Catch
        End Try

    End Sub

#End Region

#Region " Special Code Block "

    ''' <summary>
    ''' Reloads SchoolTable and restores the Cmb_Unit pick by its old row index.
    ''' </summary>
    Private Sub Update_Unit()
        ' Update and correct the unit types that are tied to the same as the unit maintenance.
        Dim UnitConnection As SqlConnection = New SqlConnection(CStr(My.Forms.Main.ConnectionSource))
        Dim QueryID As SqlCommand = New SqlCommand(Sql_SchoolUnits_Select_All, UnitConnection)
        ' The index is taken before Clear and reused after the reload, so a type inserted or
        ' removed above it shifts the pick, and a negative index throws into the Catch, which
        ' skips the restore.
        Dim UnitTypeIndex As Long = SchoolTable.FindRowByColumn("Field1", "Field1", Cmb_Unit.Text).Ticks

        SchoolTable.Clear()

        Try
            Dim DataReader As SqlDataReader

            UnitConnection.Open()

            ' Read back from the table...

            DataReader = QueryID.ExecuteReader

            While (DataReader.Read())
                Dim MyNewRow As DataRow = SchoolTable.NewRow

                MyNewRow("Field1") = DataReader("Field1").ToString
                MyNewRow("Field3") = DataReader("Field3").ToString
                ' Unlike Load, columns are read by name here, and Field2 takes the
                ' Field_UNT_Minimum column.
                MyNewRow("Field2") = DataReader(Field_UNT_Minimum).ToString

                SchoolTable.Rows.Add(MyNewRow)
            End While
            UnitConnection.Close()
            DataReader.Close()

            Cmb_Unit.Text = SchoolTable.Rows(CInt(UnitTypeIndex)).Item("Field1").ToString
        Catch ex As Exception
            UnitConnection.Close()
        End Try
    End Sub

#End Region

#Region " Validating Data... "

    Private Sub MyAdapter_RowUpdating(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles MyAdapter.RowUpdating
        ' Called for each row before its command runs; the row's string form, the row and the
        ' event args go to Main.TimeStamp.
        My.Forms.Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub

    Private Sub School_Unit_Manager_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Handles Validating, not TextChanged, for the three numeric boxes; e is passed to
    ''' Main.ValidateField with FieldWarning so it can cancel the focus change.
    ''' </summary>
    Private Sub Txt_TextChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_Min.Validating, Txt_Complete.Validating, Txt_Max_Unit.Validating
        ' Check whether it is time for saving data...
        My.Forms.Main.ValidateField(sender, e, FieldWarning)
    End Sub

#End Region

End Class
