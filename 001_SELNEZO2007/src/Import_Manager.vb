Option Explicit On
Option Infer Off
Public Class Import_Manager
    'GLOBAL IMPORT FILE AND FILTER

    'Object to hold the imported file
    Private ImportConnection As New SqlClient.SqlConnection(Main.ConnectionSource)
    Private SQLdaP As New SqlClient.SqlDataAdapter("", ImportConnection)
    'These two objects house the imported data
    Private ImportTable As New BackupDataSet(Main.GetFilePath)
    ''' <summary>
    ''' The BindingSource spans the whole dataset. DataMember picks the table ImportGrid shows and
    ''' Filter narrows its rows, and ImportButton_Click later imports whatever table DataMember
    ''' names.
    ''' </summary>
    Private ImportTable_View As New BindingSource(ImportTable, "")
    ''' <summary>
    ''' Holds the database-side copy of each table. Cmb_Data and WriteRows fill it, and the
    ''' Search_Table lookups in the checks run against it to find rows the import would collide
    ''' with.
    ''' </summary>
    Private SELNEZOTable As New BackupDataSet(Main.GetFilePath)
    ''' <summary>
    ''' Declared WithEvents so its RowUpdating event reaches TimeStamp. Its SelectCommand text and
    ''' parameters are rewritten before every Fill, so no caller can rely on what an earlier caller
    ''' left in it.
    ''' </summary>
    Private WithEvents Current_Adapter As New SqlClient.SqlDataAdapter("", ImportConnection)
    Private CurrentCommand As New SqlClient.SqlCommand
    ''' <summary>
    ''' The read-only report view shown in Form_Overwrites; valSearchOpen gives it Ctrl+F and F3
    ''' searching.
    ''' </summary>
    Private WithEvents Txt_Overwrites As New RichTextBox
    Private WithEvents dg_overwrites As New DataGrid
    ''' <summary>
    ''' Set to True by Check_Overwrites as soon as any database row matches an imported entry; it
    ''' decides whether WarningsLink is shown and is reset whenever a new file is opened.
    ''' </summary>
    Private ucOverwritesShown As Boolean = False
    ''' <summary>
    ''' One popup form kept for the life of this form, so Txt_Overwrites is hosted in the same
    ''' window each time the warnings are opened.
    ''' </summary>
    Private WithEvents Form_Overwrites As New Form
    ''' <summary>
    ''' Holds the character position returned by RichTextBox.Find, not a line. A value of -1 means
    ''' the last search found nothing, and 0 stops F3 from searching on.
    ''' </summary>
    Private OriginalLineNumber As Integer = 0
    ''' <summary>
    ''' The last text entered for Ctrl+F; F3 searches for it again.
    ''' </summary>
    Private SearchFind As Object = String.Empty

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' ImportButton_Click has no Handles clause, so this AddHandler is its only hookup; without
        ' it the Import button would do nothing.
        AddHandler ImportButton.Click, AddressOf ImportButton_Click
    End Sub

    'Opens an exported data file, decrypts it and loads its tables into the import view
    Private Sub Btn_Import_Data(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        ' When Main.CheckState is true the handler leaves at once; otherwise it raises BusyState
        ' so that CheckErrors, CB_OverwritesChanged and FormClosing treat the form as busy. Every
        ' exit path below lowers it again.
        If Main.CheckState Then
            Exit Sub
        Else
            Main.BusyState = True
        End If
        ' A new file starts with no known overwrites.
        ucOverwritesShown = False
        Dim ImportFileName As String

        Dim OpenResult As System.Windows.Forms.DialogResult = DialogResult.No

        'Select the file for importing
        Dim Open_File As New OpenFileDialog
        ImportFileName = String.Empty

        With Open_File
            'this filter sets the openfiledialog to show only .dat files
            .Filter = "Transalted Data Files (*.dat)|*.dat"
            'set the file dialog box name
            .Title = "Select File to Import"
        End With


        OpenResult = Open_File.ShowDialog()
        ' Only Cancel aborts, and BusyState must be released here or the form stays locked.
        If OpenResult = DialogResult.Cancel Then
            Main.BusyState = False
            Exit Sub
        End If

        Try
            Main.SetStatusMessage("Accessing Database")

            ' Both byte arrays go to Main.DecryptFile unchanged, together with the chosen file and
            ' the temporary output path.
            Dim bin_iv_bytes() As Byte = _
                   New Byte() _
                   {0, 0, 0, 0, _
                   0, 0, 0, 0}
            Dim bin_key_bytes() As Byte = _
                   New Byte() _
                   {0, 0, 0, 0, _
                   0, 0, 0, 0, 0, _
                   0, 0, 0, 0, _
                   0, 0}


            ' The decrypted copy is written to temp.dat in Main.GetDirectory and is replaced on
            ' each import; ReadXml below reads this plain copy, not the chosen file.
            Dim tempfile As String = Main.GetDirectory & "\temp.dat"
            ImportFileName = Open_File.FileName
            Main.DecryptFile(ImportFileName, bin_key_bytes, tempfile, bin_iv_bytes)

            'import the data into the dataset
            ImportTable.Clear()
            ' The dataset is cleared first so tables from the previous file don't mix in; any
            ' table the file lacks stays empty.
            ImportTable.ReadXml(tempfile)
            ImportGrid.DataSource = ImportTable_View
            ' DeetsExist becomes True as soon as one table has a row. When every table is empty
            ' the combos keep only their blank entry, so nothing can be selected for import.
            Dim DeetsExist As Boolean = False
            Dim sqltable As DataTable
            For Each sqltable In ImportTable.Tables
                If sqltable.Rows.Count > 0 Then
                    DeetsExist = True
                    Exit For
                End If
            Next
            'clear the data type combobox before filling it!!!!
            DataCombo.Items.Clear()
            ' The blank first entry lets the user choose no table; Cmb_Data then clears DataMember
            ' so the grid shows nothing.
            DataCombo.Items.Add(String.Empty)
            If DeetsExist Then
                ' Two modes are possible. If the file has file rows, only Master_Details is
                ' offered, the filter combo gets the file codes, and the Updated import type is
                ' available. Otherwise every non-empty table is listed, Updated is left out and
                ' filtering is turned off.
                If ImportTable.Tables(Master_Details).Rows.Count > 0 Then
                    DataCombo.Items.Add(Master_Details)
                    'create a filter combobox with the code values as the options
                    Dim Filter_Options As ComboBox.ObjectCollection = FilterCombo.Items
                    'Remove any filter options in existence
                    Filter_Options.Clear()
                    ' SearchString treats both the blank entry and None_Given as no filter.
                    Filter_Options.Add(String.Empty)
                    Filter_Options.Add(None_Given)
                    Dim Selected_DataTypeRow As DataRow
                    For Each Selected_DataTypeRow In ImportTable.Tables(Master_Details).Rows
                        ' The Contains test keeps one entry for each code value. For example, rows
                        ' with codes A, B and A give the options A and B.
                        If Not Filter_Options.Contains(Selected_DataTypeRow.Item(CodeField)) Then
                            Filter_Options.Add(Selected_DataTypeRow.Item(CodeField))
                        End If
                    Next
                    'Now populate the Import Type combo box
                    Dim IMPORTType_Options As ComboBox.ObjectCollection = ImportTypeCombo.Items
                    'Remove any filter options in existence
                    IMPORTType_Options.Clear()
                    ' The import type chooses which grid rows Check_Overwrites and CheckErrors
                    ' use: Updated uses rows whose Main_Files_List matches the updated label,
                    ' NewImport uses only the selected rows, and any other type uses every row.
                    IMPORTType_Options.Add(String.Empty)
                    IMPORTType_Options.Add(None_Given)
                    IMPORTType_Options.Add(Updated)
                    IMPORTType_Options.Add(NewImport)

                    FilterCombo.Enabled = True
                Else
                    ' Without file rows, each table that holds data becomes its own choice in
                    ' DataCombo.
                    Dim SubDeetFilterTable As DataTable
                    For Each SubDeetFilterTable In ImportTable.Tables
                        If SubDeetFilterTable.Rows.Count > 0 Then
                            DataCombo.Items.Add(SubDeetFilterTable.TableName)
                        End If
                    Next

                    Dim IMPORTType_Options As ComboBox.ObjectCollection = ImportTypeCombo.Items
                    'Remove any filter options in existence
                    IMPORTType_Options.Clear()
                    IMPORTType_Options.Add(String.Empty)
                    IMPORTType_Options.Add(None_Given)
                    IMPORTType_Options.Add(NewImport)
                    FilterCombo.Enabled = False
                End If
            End If


            ' The grid stays empty until a table is picked, and Import stays disabled until
            ' CheckErrors runs to the end.
            ImportTable_View.DataMember = String.Empty
            ImportButton.Enabled = False
        Catch ex As Exception
            ' A failure in decryption, ReadXml or combo filling ends up here; BusyState is
            ' released so the form can be used again.
            Dialogs.MessageBox("Error Importing Data", 3, 0, False, DialogResult.OK)
            Main.BusyState = False
            Main.ClearStatusMessage()
            Exit Sub
        End Try
        Main.BusyState = False
        Main.ClearStatusMessage()
    End Sub

    ''' <summary>
    ''' Brief mode only answers whether an overwrite exists: on the first database match it jumps to
    ''' Edit_State. Full mode builds a text block for each imported entry and appends the blocks to
    ''' the report file.
    ''' </summary>
    Public Sub Check_Overwrites(Optional ByVal Brief As Boolean = False)
        'this sub checks the imported file against existing records in the database
        'and creates a list of records to be OVERWRITTEN

        Dim COMPParentIndex As Integer = -1
        Dim COMPIndex_1 As Integer = -1
        ' The report path is Main.GetDirectory followed by OverwriteFileLocation.
        Dim TableIdentifier As String = Main.GetDirectory & OverwriteFileLocation
        Dim Output_Text As String = String.Empty
        ' Collects one block of text per If_Import entry. The blocks are written to disk only
        ' after the scan finishes, so a cancelled or failed scan writes nothing.
        Dim FileMessage As New List(Of String)

        'BusyState check to ensure the sub does not overlap on itself
        If Main.CheckState Then
            Exit Sub
        Else
            Main.BusyState = True
        End If
        'delete the first file

        Try
            ' The delete is wrapped because it throws when the file doesn't exist; that failure is
            ' ignored on purpose.
            My.Computer.FileSystem.DeleteFile(Main.GetDirectory & "\Error_File.txt", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        Catch
        End Try

        ucOverwritesShown = False
        Dim Line_Number As Integer
        Dim ImportSet As Main.LookupResult

        Try
            Dim LastFileName As String = String.Empty
            ' This set is built from imported rows, not database rows: the first stage copies into
            ' it the Master_Details rows that are to be checked.
            Dim tempSELNEZOTable As New BackupDataSet(Main.GetFilePath)
            ' Updated mode takes only the rows whose Main_Files_List cell equals the label of the
            ' Tbl_Use row found for OverwriteTypeUpdated, and only if the row has no error text.
            If ImportTypeCombo.Text = Updated Then
                Dim tempCheck As Object
                For Each MasterRow As DataGridViewRow In ImportGrid.Rows
                    ' The grid's placeholder for new rows comes last, so the loop can stop there.
                    If MasterRow.IsNewRow Then
                        Exit For
                    End If
                    tempCheck = MasterRow.Cells(Main_Files_List).Value
                    If tempCheck = SELNEZOTable.Search_Table(Tbl_Use, If_Identifying_Field, Use_Field, OverwriteTypeUpdated).Label And MasterRow.ErrorText = String.Empty Then
                        ' Search_Table returns the position (Ticks) of the imported Master_Details
                        ' row with this file ID, and ImportRow copies that row into the temporary
                        ' set.
                        tempSELNEZOTable.Tables(Master_Details).ImportRow(ImportTable.Tables(Master_Details).Rows(ImportTable.Search_Table( _
                        Master_Details, MasterFileID, MasterFileID, CStr(MasterRow.Cells(MasterFileID).Value)).Ticks))
                    End If
                Next
            ElseIf ImportTypeCombo.Text = NewImport Then
                ' NewImport checks only the rows the user selected, and rows carrying error text
                ' are still skipped.
                For Each SelectedRow As DataGridViewRow In ImportGrid.SelectedRows
                    If Not SelectedRow.IsNewRow AndAlso SelectedRow.ErrorText = String.Empty Then
                        tempSELNEZOTable.Tables(Master_Details).ImportRow(ImportTable.Tables(Master_Details).Rows(ImportTable.Search_Table( _
                        Master_Details, MasterFileID, MasterFileID, CStr(SelectedRow.Cells(MasterFileID).Value)).Ticks))
                    End If
                Next
            Else
                'cycle through the import table and match the rows for each import table based on the main file ID
                For Each ImportRow As DataGridViewRow In ImportGrid.Rows
                    If ImportRow.IsNewRow Then
                        Exit For
                    End If
                    ' In all three modes, rows already flagged by CheckErrors are left out of the
                    ' report.
                    If ImportRow.ErrorText = String.Empty Then
                        tempSELNEZOTable.Tables(Master_Details).ImportRow(ImportTable.Tables(Master_Details).Rows(ImportTable.Search_Table( _
                        Master_Details, MasterFileID, MasterFileID, CStr(ImportRow.Cells(MasterFileID).Value)).Ticks))
                    End If
                Next
            End If

            '2nd stage - cycle through all the other tables to find the corresponding identifying section for the rows

            Dim NewCommand As New SqlClient.SqlDataAdapter(String.Empty, ImportConnection)
            Dim tempSQLTable As New BackupDataSet(Main.GetFilePath)

            Line_Number = 1

            Dim FileID_Count As Integer = 1

            ' The progress bar gets one step per file to be checked.
            Main.InitialiseProgressBar(tempSELNEZOTable.Tables(Master_Details).Rows.Count, 0, 1)
            For Each MasterRow As DataRow In tempSELNEZOTable.Tables(Master_Details).Rows
                Dim SecondTables() As DataRow = Nothing
                ' Picks the imported If_Import entries that belong to this file. For example, file
                ' ID F1 gives the filter Main_Files_List = 'F1', closed by singleqote.
                SecondTables = ImportTable.Tables(If_Import).Select(Main_Files_List & " = '" & MasterRow.Item(MasterFileID) & singleqote)
                ' Line_Number counts the entries within the current file, so it starts again at 1
                ' for each file.
                Line_Number = 1
                For Each SecondTable As DataRow In SecondTables
                    ' Cleared so that rows fetched for the previous entry aren't counted again.
                    tempSQLTable.Tables(If_Import).Clear()
                    ' A database row counts as an overwrite only if it matches the entry on all
                    ' four fields: file ID, key, premise and LastAmended. The values are passed as
                    ' parameters, not pasted into the SQL.
                    NewCommand.SelectCommand.CommandText = "SELECT * FROM " & If_Import & " WHERE " & MasterFileID & " = @FileID AND " & If_Key_Field & " = @KeyField AND " & If_Premise_Field & " = @PremiseField AND " & LastAmended & " = @LastAmended"
                    NewCommand.SelectCommand.Parameters.Clear()
                    NewCommand.SelectCommand.Parameters.AddWithValue("@FileID", SecondTable.Item(MasterFileID))
                    NewCommand.SelectCommand.Parameters.AddWithValue("@KeyField", SecondTable.Item(If_Key_Field))
                    NewCommand.SelectCommand.Parameters.AddWithValue("@PremiseField", SecondTable.Item(If_Premise_Field))
                    NewCommand.SelectCommand.Parameters.AddWithValue("@LastAmended", SecondTable.Item(LastAmended))
                    NewCommand.Fill(tempSQLTable.Tables(If_Import))

                    Main.SetStatusMessage("File " & FileID_Count & " of " & tempSELNEZOTable.Tables(Master_Details).Rows.Count & "; Entry for Row " & Line_Number & " of " & SecondTables.Length)

                    For Each tempRow As DataRow In tempSQLTable.Tables(If_Import).Rows
                        ' Each fetched row proves an overwrite exists, and in Brief mode the first
                        ' one ends the whole scan.
                        ucOverwritesShown = True
                        'a brief check only needs to know that an overwrite exists
                        If Brief Then
                            GoTo Edit_State
                        End If
                        'check if the FILENAME has already been written to the text
                        If MasterRow.Item(MasterFileID) <> LastFileName Then
                            Output_Text += Environment.NewLine & MasterRow.Item(MasterFileID) & " - " & _
                                                                    Environment.NewLine
                            LastFileName = MasterRow.Item(MasterFileID)
                        End If
                        Output_Text += Master_Details + Environment.NewLine

                        Dim TempMasterColumn As DataColumn
                        ' The column names come from the imported If_Import table while the values
                        ' are read from the database row, so every imported column name must also
                        ' exist in the fetched row.
                        For Each TempMasterColumn In ImportTable.Tables(If_Import).Columns
                            Output_Text += tempRow.Item(TempMasterColumn.ColumnName) & Separater_Char
                        Next

                        Output_Text += Environment.NewLine

                        ' Looks up the database If_Query_Table row for this entry's
                        ' Test_Customer_Premise; a Ticks of -1 means none was found and the
                        ' section is skipped.
                        ImportSet = SELNEZOTable.Search_Table(If_Query_Table, Test_Customer_Premise, Test_Customer_Premise, SecondTable.Item(Test_Customer_Premise))
                        COMPParentIndex = ImportSet.Ticks

                        If COMPParentIndex > -1 Then
                            Output_Text += If_Table & Environment.NewLine
                            Dim TempIFColumn As DataColumn
                            For Each TempIFColumn In SELNEZOTable.Tables(If_Query_Table).Columns
                                Output_Text += SELNEZOTable.Tables(If_Query_Table).Rows(COMPParentIndex).Item(TempIFColumn.ColumnName) & Separater_Char
                            Next


                            Output_Text += Environment.NewLine
                        End If

                        Try
                            ' When no If_Query_Table row was found, the index is -1 and Rows(-1)
                            ' throws; the Catch turns that into -1, so the premise section is
                            ' skipped as well.
                            ImportSet = SELNEZOTable.Search_Table(Tbl_Classification, TableIdentifyingField, TableIdentifyingField, SELNEZOTable.Tables(If_Query_Table).Rows(COMPParentIndex).Item(Test_Property_Premise))
                            COMPParentIndex = ImportSet.Ticks
                        Catch
                            COMPParentIndex = -1

                        End Try

                        If COMPParentIndex > -1 Then
                            Output_Text += Premise_Table & Environment.NewLine
                            Dim PremColumn As DataColumn
                            For Each PremColumn In SELNEZOTable.Tables(Tbl_Classification).Columns
                                Output_Text += SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(PremColumn.ColumnName) & Separater_Char
                            Next

                            Output_Text += Environment.NewLine
                            Try
                                ' A non-empty Mixed_Property_Premise points to a second
                                ' classification row, which is printed under Use_Table. Any
                                ' failure in this step is ignored, so the text built so far is
                                ' kept.
                                If SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(Mixed_Property_Premise) <> String.Empty Then
                                    ImportSet = SELNEZOTable.Search_Table(Tbl_Classification, TableIdentifyingField, TableIdentifyingField, SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(Mixed_Property_Premise))
                                    COMPParentIndex = ImportSet.Ticks
                                    If COMPParentIndex > -1 Then
                                        Output_Text += Use_Table & Environment.NewLine
                                        Dim PremColumn_2 As DataColumn
                                        For Each PremColumn_2 In SELNEZOTable.Tables(Tbl_Classification).Columns
                                            Output_Text += SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(PremColumn_2.ColumnName) & Separater_Char
                                        Next

                                        Output_Text += Environment.NewLine
                                    End If
                                End If
                            Catch
                            End Try
                        End If
                    Next

                    ' This runs once per entry whether or not the query above matched. If the
                    ' file's CodeField has a classification row and the file ID is already in the
                    ' database Master_Details table (loaded by Cmb_Data), the premise row is added
                    ' to the report.
                    ImportSet = SELNEZOTable.Search_Table(Tbl_Classification, Premise_Code_Field, Premise_Code_Field, MasterRow.Item(CodeField))
                    COMPParentIndex = ImportSet.Ticks
                    ImportSet = SELNEZOTable.Search_Table(Master_Details, MasterFileID, MasterFileID, MasterRow.Item(MasterFileID))
                    COMPIndex_1 = ImportSet.Ticks
                    If COMPParentIndex > -1 And COMPIndex_1 > -1 Then
                        ' The file header is written here only if nothing has been written yet.
                        If LastFileName = String.Empty Then
                            Output_Text += Environment.NewLine & MasterRow.Item(MasterFileID) & " - " & Environment.NewLine
                            LastFileName = MasterRow.Item(MasterFileID)
                        End If
                        Output_Text += Premise_Table & Environment.NewLine
                        For Each ColIterator As DataColumn In SELNEZOTable.Tables(Tbl_Classification).Columns

                            Output_Text += SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(ColIterator.ColumnName) & Separater_Char

                        Next
                        Output_Text += Environment.NewLine
                        Try
                            If SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(Mixed_Property_Premise) <> String.Empty Then
                                ImportSet = SELNEZOTable.Search_Table(Tbl_Classification, TableIdentifyingField, TableIdentifyingField, SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(Mixed_Property_Premise))
                                COMPParentIndex = ImportSet.Ticks

                                If COMPParentIndex > -1 Then
                                    Output_Text += Use_Table & Environment.NewLine
                                    For Each UseColIterator As DataColumn In SELNEZOTable.Tables(Tbl_Classification).Columns
                                        Output_Text += SELNEZOTable.Tables(Tbl_Classification).Rows(COMPParentIndex).Item(UseColIterator.ColumnName) & Separater_Char
                                    Next
                                    Output_Text += Environment.NewLine
                                End If

                            End If
                        Catch
                        End Try

                    End If
                    Line_Number += 1
                    Main.SetStatusMessage("File " & FileID_Count & " of " & tempSELNEZOTable.Tables(Master_Details).Rows.Count & "; Entry for Row " & Line_Number & " of " & SecondTables.Length)
                    ' DoEvents lets the window repaint and lets FormClosing set Main.StopLoop
                    ' while the scan runs.
                    Application.DoEvents()
                    'Write the output string to the list...
                    FileMessage.Add(Output_Text)
                    Output_Text = String.Empty
                Next
                FileID_Count += 1

                Main.UpdateProgressBar(0)
                ' StopLoop is checked once per file, after the progress step. Stopping leaves
                ' without writing the report or changing WarningsLink, and clears StopLoop so the
                ' next scan isn't cut short.
                If Main.StopLoop Then
                    Main.ClearStatusMessage()
                    Main.ResetProgressBar()
                    Main.BusyState = False
                    Main.StopLoop = False
                    Exit Sub
                End If

            Next

        Catch
            ' Brief checks run from combo and selection events, so they fail without a message;
            ' only a full check tells the user.
            If Not Brief Then Dialogs.MessageBox("Error Checking Overwrites - Cancelling Operation", 3, 0, False, DialogResult.OK)
            Main.ResetProgressBar()
            Main.ClearStatusMessage()
            Main.BusyState = False
            Exit Sub
        End Try
' Reached either when the loops finish or by the Brief jump on the first match.
Edit_State:
        If ucOverwritesShown Then
            WarningsLink.Visible = True
        Else
            WarningsLink.Visible = False
        End If

        Main.SetStatusMessage("Saving Overwrites")
        ' WriteAllText with append set to True adds each block after whatever the report file
        ' already holds, in entry order.
        For Each OutputEntry As String In FileMessage
            My.Computer.FileSystem.WriteAllText(TableIdentifier, OutputEntry, True)
        Next

        Main.ResetProgressBar()
        Main.ClearStatusMessage()
        Main.BusyState = False

    End Sub

    Private Sub Import_Manager_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Turns off Main's MakeInactiveMenuItem while this form is active.
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub OpenFiles_Form_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed once closed, so it can't be shown again.
        Me.Dispose()
    End Sub

    Private Sub FormKeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataCombo.KeyUp
        Dim ev As New EventArgs
        ' Focus is the method here: it moves focus to the combo and returns whether that worked,
        ' and only then is the table view rebuilt.
        If DataCombo.Focus = True Then
            Cmb_Data(sender, ev)
        End If

    End Sub
    ''' <summary>
    ''' Switches the table shown in the grid, reloads the database copies used by the checks, and
    ''' then runs a brief overwrite check.
    ''' </summary>
    Private Sub Cmb_Data(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataCombo.TextChanged
        'if this function changes the datatable then ensure you associate the DATABINDINGS of the combobox to the 
        'new datatable and column name otherwise the datagrid wont show the datatable!
        Dim Checkyears As Boolean = False
        ' Changing tables makes any earlier check out of date, so the warnings link is hidden and
        ' Import is turned off until CheckErrors runs again.
        WarningsLink.Visible = False
        ImportButton.Enabled = False
        If Main.CheckState Then
            Exit Sub
        Else
            Main.BusyState = False
        End If

        Try
            If DataCombo.Text = String.Empty Then
                ImportTable_View.DataMember = String.Empty
                Main.ClearStatusMessage()
                Exit Sub
            ElseIf DataCombo.Text = Master_Details Then
                ' The filter is cleared whenever the table changes, because a code filter for
                ' Master_Details would not apply to another table.
                FilterCombo.Text = String.Empty
                ImportTable_View.Filter = String.Empty
                ImportTable_View.DataMember = Master_Details
            Else
                FilterCombo.Text = String.Empty
                ImportTable_View.Filter = String.Empty
                ImportTable_View.DataMember = DataCombo.Text
            End If
            Main.SetStatusMessage("Updating data view")

            ' Fill doesn't clear SELNEZOTable first. Rows with a matching primary key are
            ' refreshed and any other row is added.
            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Master_Details
            Current_Adapter.Fill(SELNEZOTable.Tables(Master_Details))

            ' The database If_Import table is loaded only when the file has file rows, since the
            ' entry checks are needed only in that mode.
            If ImportTable.Tables(Master_Details).Rows.Count > 0 Then
                Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & If_Import
                Current_Adapter.Fill(SELNEZOTable.Tables(If_Import))
            End If

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Customer_Table
            Current_Adapter.Fill(SELNEZOTable.Tables(Customer_Table))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & If_Query_Table
            Current_Adapter.Fill(SELNEZOTable.Tables(If_Query_Table))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Tbl_Classification
            Current_Adapter.Fill(SELNEZOTable.Tables(Tbl_Classification))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & GenCord_Table
            Current_Adapter.Fill(SELNEZOTable.Tables(GenCord_Table))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Records_Meta
            Current_Adapter.Fill(SELNEZOTable.Tables(Records_Meta))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Tbl_Use
            Current_Adapter.Fill(SELNEZOTable.Tables(Tbl_Use))

            Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & Tbl_Recycle_Bin
            Current_Adapter.Fill(SELNEZOTable.Tables(Tbl_Recycle_Bin))

            ' The brief check sets WarningsLink for the newly chosen table.
            Check_Overwrites(True)

        Catch
            Dialogs.MessageBox("Error Accessing Table - Cancelling Operation", 3, 0, False, DialogResult.OK)
            Main.ClearStatusMessage()
            Exit Sub
        End Try
        Main.ClearStatusMessage()
        Main.ResetProgressBar()

    End Sub
    ''' <summary>
    ''' Marks each grid row that can't be imported by setting its ErrorText, then sets the Import
    ''' button's caption. Import is enabled only when the method runs to its end.
    ''' </summary>
    Public Sub CheckErrors()
        'this sub checks the integrity of the imported file by validating the 
        'rows recorded in the file against the records in the database

        Dim DG_Row_Has_Error As Boolean = False
        Dim IF_Table As Integer = 0
        Dim LastLineNumber As Integer = -1
        Dim RecordLibrary() As Main.LabelPair

        ' Unlike the other entry points this one checks BusyState and tells the user, instead of
        ' leaving silently.
        If Main.BusyState Then
            Dialogs.MessageBox("System Busy", 3, 0, False, DialogResult.OK)
            Exit Sub
        Else
            Main.BusyState = True
        End If

        Try
            'BusyState check to ensure the sub does not overlap on itself
            If DataCombo.Text = String.Empty Then
                Main.BusyState = False
                Exit Sub
            ElseIf DataCombo.Text = Master_Details Then
                Main.SetStatusMessage("Checking errors between import and database")
                'set up counter to step through the record array
                Dim RecArrayCounter As Integer = 0
                ' RecordLibrary gets one LabelPair per checked row, captioned with the file ID and
                ' valued If_Import; Main.Filter_Table then uses it to pick the entries to inspect.
                ReDim RecordLibrary(0)
                Main.InitialiseProgressBar(ImportGrid.Rows.Count, 0, 1)

                Dim File_Type As Main.LookupResult

                ' Updated mode clears each row's error first, then queries the database only for
                ' rows marked as updated; other rows still get a RecordLibrary entry.
                If ImportTypeCombo.Text = Updated Then
                    For Each Check_Master_Row As DataGridViewRow In ImportGrid.Rows
                        Check_Master_Row.ErrorText = String.Empty
                        If Check_Master_Row.Cells(Main_Files_List).Value = SELNEZOTable.Search_Table(Tbl_Use, If_Identifying_Field, Use_Field, OverwriteTypeUpdated).Label And Check_Master_Row.ErrorText = String.Empty Then
                            ' The file ID comes from the MasterFileIDImport column and is sent as
                            ' a string parameter.
                            Current_Adapter.SelectCommand.CommandText = "Select * from " & Master_Details & " WHERE " & MasterFileID & " = @FileID"
                            Current_Adapter.SelectCommand.Parameters.Clear()
                            Current_Adapter.SelectCommand.Parameters.AddWithValue("@FileID", Convert.ToString(Check_Master_Row.Cells(MasterFileIDImport).Value))
                            ' Cleared before each Fill so the row count reflects only this file's
                            ' query.
                            SELNEZOTable.Tables(Master_Details_DBSide).Clear()
                            Current_Adapter.Fill(SELNEZOTable.Tables(Master_Details_DBSide))

                            ' No matching database row means the file isn't in the database, so
                            ' the row gets db_NoEntry.
                            If SELNEZOTable.Tables(Master_Details_DBSide).Rows.Count = 0 Then
                                DG_Row_Has_Error = True
                                Check_Master_Row.ErrorText = db_NoEntry
                            End If
                        End If
                        Main.UpdateProgressBar(0)
                        ' The array grows by one slot per row, and RecArrayCounter is always the
                        ' next free index. For example, after three rows the upper bound is 2.
                        ReDim Preserve RecordLibrary(RecArrayCounter)
                        RecordLibrary(RecArrayCounter).Caption = RowText & Check_Master_Row.Cells(MasterFileID).Value & Value_Identifier & Check_Master_Row.Cells(MasterFileID).Value & CodeError
                        RecordLibrary(RecArrayCounter).Value = If_Import
                        RecArrayCounter += 1
                        If Main.StopLoop Then
                            Main.ResetProgressBar()
                            Main.ClearStatusMessage()
                            Main.BusyState = False
                            Main.StopLoop = False
                            Exit Sub
                        End If
                    Next
                ElseIf ImportTypeCombo.Text = NewImport Then
                    ' The size is set once: with n selected rows the upper bound is n - 1, and
                    ' with no selection ReDim(-1) gives an empty array.
                    ReDim RecordLibrary(ImportGrid.SelectedRows.Count - 1)
                    For Each Check_Import_SelectionRow As DataGridViewRow In ImportGrid.SelectedRows
                        Check_Import_SelectionRow.ErrorText = String.Empty
                        Current_Adapter.SelectCommand.CommandText = "Select * from " & Master_Details & " WHERE " & MasterFileID & " = @FileID"
                        Current_Adapter.SelectCommand.Parameters.Clear()
                        Current_Adapter.SelectCommand.Parameters.AddWithValue("@FileID", Convert.ToString(Check_Import_SelectionRow.Cells(MasterFileIDImport).Value))
                        SELNEZOTable.Tables(Master_Details_DBSide).Clear()
                        Current_Adapter.Fill(SELNEZOTable.Tables(Master_Details_DBSide))

                        'File not in database then Error
                        If SELNEZOTable.Tables(Master_Details_DBSide).Rows.Count = 0 Then
                            DG_Row_Has_Error = True
                            Check_Import_SelectionRow.ErrorText = db_NoEntry
                        End If
                        Main.UpdateProgressBar(0)
                        RecordLibrary(RecArrayCounter).Caption = RowText & Check_Import_SelectionRow.Cells(MasterFileID).Value & Value_Identifier & Check_Import_SelectionRow.Cells(MasterFileID).Value & CodeError
                        RecordLibrary(RecArrayCounter).Value = If_Import
                        RecArrayCounter += 1
                        If Main.StopLoop Then
                            Main.ResetProgressBar()
                            Main.ClearStatusMessage()
                            Main.BusyState = False
                            Main.StopLoop = False
                            Exit Sub
                        End If
                    Next
                Else
                    ' Every grid row is checked, one array slot per row.
                    ReDim RecordLibrary(ImportGrid.Rows.Count - 1)
                    For Each Check_Import_Row As DataGridViewRow In ImportGrid.Rows
                        Check_Import_Row.ErrorText = String.Empty
                        Current_Adapter.SelectCommand.CommandText = "Select * from " & Master_Details & " WHERE " & MasterFileID & " = @FileID"
                        Current_Adapter.SelectCommand.Parameters.Clear()
                        Current_Adapter.SelectCommand.Parameters.AddWithValue("@FileID", Convert.ToString(Check_Import_Row.Cells(MasterFileIDImport).Value))
                        SELNEZOTable.Tables(Master_Details_DBSide).Clear()
                        Current_Adapter.Fill(SELNEZOTable.Tables(Master_Details_DBSide))

                        If SELNEZOTable.Tables(Master_Details_DBSide).Rows.Count = 0 Then
                            DG_Row_Has_Error = True
                            Check_Import_Row.ErrorText = db_NoEntry
                        End If

                        Main.UpdateProgressBar(0)

                        RecordLibrary(RecArrayCounter).Caption = RowText & Check_Import_Row.Cells(MasterFileID).Value & Value_Identifier & Check_Import_Row.Cells(MasterFileID).Value & CodeError
                        RecordLibrary(RecArrayCounter).Value = If_Import
                        RecArrayCounter += 1
                        If Main.StopLoop Then
                            Main.ResetProgressBar()
                            Main.ClearStatusMessage()
                            Main.BusyState = False
                            Main.StopLoop = False
                            Exit Sub
                        End If

                    Next
                End If
                'cycle through the child rows to find the corresponding lines in the parent table and flag these
                Dim FilterCounter As Integer = 1

                ' Main.Filter_Table gets RecordLibrary and the imported If_Import table, and the
                ' rows it returns are checked below.
                Dim File_Filter() As DataRow = Main.Filter_Table(RecordLibrary, ImportTable.Tables(If_Import))

                Try
                    Main.SetStatusMessage("Updating column error flags for " & File_Filter.Length & " File Entries")
                    Main.InitialiseProgressBar(File_Filter.Length, 0, 1)

                    For Each ChildRow As DataRow In File_Filter

                        Try
                            ' Each entry's Main_Files_List value is looked up in the database
                            ' Customer_Table; the grid row is flagged only when no customer row
                            ' matches.
                            File_Type = SELNEZOTable.Search_Table(Customer_Table, Test_Customer_Field, Test_Customer_Field, ChildRow.Item(Main_Files_List))
                            If File_Type.Ticks = -1 Then
                                ' Find gives the position of the owning file row in the view,
                                ' which is also its index in the bound grid.
                                IF_Table = ImportTable_View.Find(MasterFileID, ChildRow.Item(MasterFileID))
                                ' The message is added only if this isn't the row flagged just
                                ' before, the row was found, its error text is under 45
                                ' characters, and the reference isn't empty. For example, a file
                                ' with three unmatched entries in a row gets the message once,
                                ' because LastLineNumber already equals IF_Table for the second
                                ' and third.
                                If IF_Table <> LastLineNumber And IF_Table <> -1 And Len(ImportGrid.Rows(IF_Table).ErrorText) < 45 And ChildRow.Item(Main_Files_List) <> String.Empty Then
                                    DG_Row_Has_Error = True
                                    ImportGrid.Rows(IF_Table).ErrorText += ent_Referencing_file_not_used
                                End If
                            End If
                        Catch

                        End Try
                        LastLineNumber = IF_Table

                        FilterCounter += 1
                        Main.SetStatusMessage("Processing row" & FilterCounter & " of " & File_Filter.Length & " File Entries")

                        Main.UpdateProgressBar(0)
                        If Main.StopLoop Then
                            Main.ResetProgressBar()
                            Main.ClearStatusMessage()
                            Main.BusyState = False
                            Main.StopLoop = False
                            Exit Sub
                        End If
                    Next

                Catch
                End Try

                'Now that the entire file import has been checked list the records to be overwritten
                If Not OverwriteCheck.Checked Then
                    ' The overwrite check runs only while OverwriteCheck is unchecked; the report
                    ' box is docked into the popup so it's ready for WarningsLink.
                    Form_Overwrites.Controls.Add(Txt_Overwrites)
                    With Txt_Overwrites
                        .Multiline = True
                        .Dock = DockStyle.Fill
                    End With
                    Main.SetStatusMessage("Checking for previously recorded entries")
                    ' BusyState is lowered before the call because Check_Overwrites starts with a
                    ' Main.CheckState guard, and raised again afterward because Check_Overwrites
                    ' sets it to False when it finishes.
                    Main.BusyState = False
                    Check_Overwrites(True)
                    Main.BusyState = True
                End If
                'Now at end of function check for any errors
                If DG_Row_Has_Error Then
                    ' The caption shows whether any row was flagged; Import is still enabled at
                    ' the end either way.
                    ImportButton.Text = "Errors Detected"
                Else
                    ImportButton.Text = "Import"
                End If


            Else
                ' For any table other than Master_Details, rows are flagged when their key already
                ' exists in the database.
                Dim SQL_Field As String = String.Empty  'this is the 1st identifying field
                Dim SQL_Field2 As String = String.Empty 'this is the 2nd identifying field

                If Not OverwriteCheck.Checked Then
                    ' Loads the database table with the same name as the selected import table.
                    Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & DataCombo.Text
                    Current_Adapter.Fill(SELNEZOTable.Tables(DataCombo.Text))
                    Dim Temp_Row_Location As Integer = -1
                    'Fields need to be selected based on the relevant table of data
                    Select Case DataCombo.Text
                        Case Premise_Import
                            SQL_Field = Location_Search
                        Case Customer_Table
                            SQL_Field = Test_Customer_Field
                        Case Tbl_Classification
                            SQL_Field = TableIdentifyingField
                        Case Master_Details_DBSide
                            SQL_Field = DBSide_Field
                        Case GenCord_Table
                            SQL_Field = If_Identifying_Field
                        Case If_Query_Table
                            SQL_Field = Test_Customer_Premise
                        Case Records_Meta
                            SQL_Field = Description_Search
                    End Select

                    Main.SetStatusMessage("Checking table entries against database")
                    Main.InitialiseProgressBar(ImportGrid.Rows.Count, 0, 1)
                    For Each Check_Import_Row As DataGridViewRow In ImportGrid.Rows
                        ' Finds the database row whose key equals this grid row's key, and -1
                        ' means no match.
                        Temp_Row_Location = SELNEZOTable.Search_Table(DataCombo.Text, SQL_Field, SQL_Field, Check_Import_Row.Cells(SQL_Field).Value).Ticks
                        If Temp_Row_Location > -1 Then
                            Try
                                ' For Records_Meta, if the second field's lookup lands on the same
                                ' database row, the row is passed over without a flag; if that
                                ' lookup fails, the row is flagged.
                                If DataCombo.Text = Records_Meta And SELNEZOTable.Search_Table(DataCombo.Text, SQL_Field2, SQL_Field2, Check_Import_Row.Cells(SQL_Field2).Value).Ticks = Temp_Row_Location Then
                                    GoTo Continue_Check
                                End If

                            Catch

                            End Try
                            ' The error text lists the database row's values separated by
                            ' Separater_Char, so double-clicking the row shows what the import
                            ' would replace.
                            Check_Import_Row.ErrorText = String.Empty
                            Check_Import_Row.ErrorText = ent_Referencing_file_not_used & System.Environment.NewLine
                            For Each c As DataColumn In SELNEZOTable.Tables(DataCombo.Text).Columns
                                Check_Import_Row.ErrorText += SELNEZOTable.Tables(DataCombo.Text).Rows(Temp_Row_Location).Item(c.ColumnName) & Separater_Char
                            Next
                        End If
Continue_Check:         'Regardless of whether the row has an error or not the progress bar needs updating.
                        Main.UpdateProgressBar(0)
                        If Main.StopLoop Then
                            Main.ResetProgressBar()
                            Main.ClearStatusMessage()
                            Main.BusyState = False
                            Main.StopLoop = False
                            Exit Sub
                        End If

                    Next

                End If
                If DG_Row_Has_Error Then
                    ImportButton.Text = "Errors Detected"
                Else
                    ImportButton.Text = "Import"
                End If


            End If

        Catch
            ' Any failure ends up here, including a table without the key column; Import stays
            ' disabled.
            Dialogs.MessageBox("Error Running Function - This Table may lack the required fields", 3, 0, False, DialogResult.OK)
            Main.ClearStatusMessage()
            Main.ResetProgressBar()
            Main.BusyState = False
            Exit Sub
        End Try
        ' Import is enabled only on this path, so a cancelled or failed check leaves it off.
        ImportButton.Enabled = True
        Main.ClearStatusMessage()
        Main.ResetProgressBar()
        Main.BusyState = False
    End Sub

    Private Sub ViewCell(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ImportGrid.CellDoubleClick
        ' Double-clicking a row shows its error text, if it has any.
        If ImportGrid.CurrentRow.ErrorText <> String.Empty Then
            Dialogs.MessageBox(ImportGrid.CurrentRow.ErrorText, 3, 0, False, DialogResult.OK)
        End If

    End Sub

    Private Sub SearchKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FilterCombo.KeyUp
        Dim evenTarg As New EventArgs
        ' Key presses run the same filtering as text changes.
        SearchString(sender, evenTarg)
    End Sub
    Private Sub SearchString(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterCombo.TextChanged
        If Main.BusyState Then
            Main.StopLoop = False
        Else
            ImportButton.Enabled = False
            ' Filtering applies only to the Master_Details view; any other case clears the filter.
            If FilterCombo.Text <> String.Empty And DataCombo.Text = Master_Details Then
                If FilterCombo.Text = None_Given Then
                    ImportTable_View.Filter = String.Empty
                Else
                    ' Apostrophes are doubled so the filter expression stays valid. For example,
                    ' O'NEIL becomes [code] = 'O''NEIL'.
                    ImportTable_View.Filter = "[" & CodeField & "] = '" & FilterCombo.Text.Replace("'", "''") & singleqote
                End If
            Else
                ImportTable_View.Filter = String.Empty
            End If
        End If

    End Sub
    ''' <summary>
    ''' Handling the event, even with an empty body, stops DataGridView from showing its default
    ''' error dialog for bad cell values.
    ''' </summary>
    Private Sub dgImportDataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles ImportGrid.DataError
        'catches the error

    End Sub
    ''' <summary>
    ''' Runs a full overwrite check, loads the report text into the popup and shows it modally. If
    ''' something fails, the popup is still shown.
    ''' </summary>
    Private Sub WarningsLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WarningsLink.LinkClicked

        Try
            If Main.BusyState Then
                Dialogs.MessageBox("Busy with Previous Command", 3, 0, False, DialogResult.OK)
                Exit Sub
            Else
                Check_Overwrites(False)
                ' Loaded as plain text, so the separators and line breaks appear as they were
                ' written.
                Txt_Overwrites.LoadFile(Main.GetDirectory & "\Error_File.txt", RichTextBoxStreamType.PlainText)
                Txt_Overwrites.ScrollBars = RichTextBoxScrollBars.Both
                Txt_Overwrites.Dock = DockStyle.Fill
            End If
        Catch
            Txt_Overwrites.Dock = DockStyle.Fill
        End Try

        ' Form_Overwrites is reused each time, so the same window and report box show up on every
        ' click.
        With Form_Overwrites
            .Text = "Error_File"
            .MinimizeBox = False
            .ShowInTaskbar = True
            .MinimizeBox = False
            .WindowState = FormWindowState.Normal
            .Controls.Add(Txt_Overwrites)
            .ShowDialog()
        End With
    End Sub
    Private Sub TimeStamp(ByVal sender As System.Object, ByVal e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles Current_Adapter.RowUpdating
        ' Current_Adapter raises this for each row just before sending it, which covers the writes
        ' done by WriteRows; the row goes to Main.TimeStamp.
        Main.TimeStamp(e.Row.ToString, e.Row, e)
    End Sub
    Private Sub UserInput_Changed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ImportTypeCombo.KeyUp
        ' A new import type changes which rows count, so the brief check is run again.
        Check_Overwrites(True)
    End Sub
    Private Sub ImportTypeCombo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportTypeCombo.TextChanged
        Check_Overwrites(True)

    End Sub

    Private Sub DatagridSelectionEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportGrid.SelectionChanged
        ' In NewImport mode the selection decides which rows are checked, so each selection change
        ' re-runs the brief check.
        If ImportTypeCombo.Text = NewImport Then
            Check_Overwrites(True)
        End If

        ' Greater than 0 and less than 2 means exactly one row. ViewBtn reads SelectedRows(0), so
        ' this keeps it to one file row.
        If ImportGrid.SelectedRows.Count > 0 And ImportGrid.SelectedRows.Count < 2 And DataCombo.Text = Master_Details Then
            ViewButton.Enabled = True
        Else
            ViewButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' For tables other than Master_Details: unchecking the box marks rows whose key already exists
    ''' in the database, and checking it clears every row's error text so all rows can be imported.
    ''' </summary>
    Private Sub CB_OverwritesChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverwriteCheck.CheckStateChanged
        If Main.BusyState Then
            Dialogs.MessageBox("System Busy", 3, 0, False, DialogResult.OK)
            Exit Sub
        Else
            Main.BusyState = True
        End If

        If DataCombo.Text <> Master_Details Then
            Dim currentRow As Integer = -1
            Dim LastRowFound As Integer = -1
            Dim ReliableEx As Boolean = False

            ' This adapter has its own new connection. Its first Fill runs dbConnect_Command into
            ' Master_Details_DBSide, and then the command text is replaced with a query for the
            ' selected table.
            Dim SearchQuestion_adp As New SqlClient.SqlDataAdapter(dbConnect_Command, New SqlClient.SqlConnection(Main.ConnectionSource))
            Dim Search_values As New BackupDataSet(Main.GetFilePath)

            'Reset Search Characteristic Variables
            Dim DiffCharacteristicDB As String = String.Empty
            Dim DiffCharacteristicImport As String = String.Empty
            Try
            If OverwriteCheck.CheckState = CheckState.Unchecked Then
                SearchQuestion_adp.Fill(Search_values.Tables(Master_Details_DBSide))
                SearchQuestion_adp.SelectCommand.CommandText = "SELECT * FROM " & DataCombo.Text
                SearchQuestion_adp.Fill(Search_values.Tables(DataCombo.Text))
                Dim Row_Location As Integer = -1
                'look through each import column and create the Identifying Field column name
                Select Case DataCombo.Text
                    Case Premise_Import
                        DiffCharacteristicDB = Location_Search
                    Case Customer_Table
                        DiffCharacteristicDB = Test_Customer_Field
                    Case Tbl_Classification
                        DiffCharacteristicDB = TableIdentifyingField
                    Case Master_Details_DBSide
                        DiffCharacteristicDB = DBSide_Field
                    Case GenCord_Table
                        DiffCharacteristicDB = If_Identifying_Field
                    Case If_Import
                        DiffCharacteristicDB = Test_Customer_Premise
                        DiffCharacteristicImport = MasterFileID
                    Case If_Query_Table
                        DiffCharacteristicDB = Test_Customer_Premise
                    Case Records_Meta
                        DiffCharacteristicDB = Description_Search
                End Select

                Main.InitialiseProgressBar(ImportGrid.Rows.Count, 0, 1)

                For Each CheckRow As DataGridViewRow In ImportGrid.Rows
                    ' A Ticks of -1 means the database has no row with this key, so the grid row
                    ' is left unflagged.
                    Row_Location = Search_values.Search_Table(DataCombo.Text, DiffCharacteristicDB, DiffCharacteristicDB, CheckRow.Cells(DiffCharacteristicDB).Value).Ticks

                    'go through each row in the import grid, find the matching database row
                    'and flag the import row with the values that would be overwritten
                    If Row_Location > -1 Then
                        Try
                            ' For Records_Meta, a second lookup that lands on the same database
                            ' row means the grid row is not flagged.
                            If DataCombo.Text = Records_Meta And Search_values.Search_Table(DataCombo.Text, DiffCharacteristicImport, DiffCharacteristicImport, CheckRow.Cells(DiffCharacteristicImport).Value).Ticks = Row_Location Then
                                GoTo Continue_Row
                            End If
                        Catch
                        End Try
                        CheckRow.ErrorText = String.Empty
                        CheckRow.ErrorText = ent_Referencing_file_not_used & System.Environment.NewLine
                        For Each Col_Name As DataColumn In Search_values.Tables(DataCombo.Text).Columns
                            CheckRow.ErrorText += Search_values.Tables(DataCombo.Text).Rows(Row_Location).Item(Col_Name.ColumnName) & Separater_Char
                        Next
                    End If

' Leaves the loop when a close request has set StopLoop, and resets the flag so the next run isn't
' stopped.
Continue_Row:       If Main.StopLoop Then
                        Main.BusyState = False
                        Main.StopLoop = False
                        Main.ResetProgressBar()
                        Main.StopLoop = False
                        Exit Sub
                    End If
                    Main.UpdateProgressBar(0)
                Next
            Else
                ' Cleared rows have empty ErrorText, which is what ImportButton_Click checks
                ' before importing a row.
                For Each ClearRow As DataGridViewRow In ImportGrid.Rows
                    ClearRow.ErrorText = String.Empty
                Next
            End If
            Catch
                ' After a failure BusyState is still released below, because that line sits
                ' outside the Try.
                Dialogs.MessageBox("Error Accessing Table - Cancelling Operation", 3, 0, False, DialogResult.OK)
                Main.ResetProgressBar()
            End Try
        End If
        Main.BusyState = False
    End Sub
    ''' <summary>
    ''' While busy, closing is always cancelled. Answering Yes only sets StopLoop so the running
    ''' loop stops at its next check, and the user then closes the form again.
    ''' </summary>
    Private Sub Master_Form(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Result As Windows.Forms.DialogResult = DialogResult.No
        If Main.BusyState Then
            Dialogs.MessageBox("Obscured SQL calls could cause database corruption." & _
                System.Environment.NewLine & "Exit anyway?", 1, 0, True, Result)
            If Result = DialogResult.Yes Then
                Main.StopLoop = True
            End If
            e.Cancel = True
        Else
            Exit Sub
        End If

    End Sub
    Private Sub CheckButtonPushed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckButton.Click
        ' Runs the error check for the selected table.
        CheckErrors()
    End Sub
    Private Sub dg_import_Searchfind(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
    End Sub

    Private Sub valSearchOpen(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Overwrites.KeyUp
        ' Ctrl+F asks for the text and searches from the start; F3 continues after the current
        ' match. For example, a match of "abc" at position 10 makes the next search start at 13.
        If (e.KeyValue = Keys.F) And (e.Modifiers = Keys.Control) Then
            SearchFind = InputBox("Enter String to Find", "Find Procedure", String.Empty)

            OriginalLineNumber = Txt_Overwrites.Find(SearchFind, RichTextBoxFinds.None)
        ElseIf (e.KeyValue = Keys.F3) And (OriginalLineNumber <> 0) Then
            OriginalLineNumber = Txt_Overwrites.Find(SearchFind, OriginalLineNumber + Len(SearchFind), RichTextBoxFinds.None)
        End If
        ' Find returns -1 when nothing more is found.
        If OriginalLineNumber = -1 Then
            Dialogs.MessageBox("At End Of File", 3, 0, False, DialogResult.OK)
        End If

    End Sub

    Private Sub CMB_Types(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterCombo.SelectedIndexChanged

    End Sub
    Private Sub dg_import_scooped(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ImportGrid.CellContentClick

    End Sub
    ''' <summary>
    ''' Shows the imported If_Import entries whose CodeField equals the selected file row's
    ''' MasterFileID in a read-only popup grid.
    ''' </summary>
    Private Sub ViewBtn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click

        ' Leaves when Main.CheckState is true; this view doesn't raise BusyState.
        If Main.CheckState Then
            Exit Sub
        End If
        Try

            Dim TempSet() As DataRow
            Dim ImportSet As BackupDataSet = New BackupDataSet(Main.GetFilePath)

            TempSet = ImportTable.Tables(If_Import).Select(CodeField & " = '" & ImportGrid.SelectedRows(0).Cells(MasterFileID).Value & singleqote)
            For Each Rows As DataRow In TempSet
                ' The rows are copied into a separate dataset, so the popup grid doesn't display
                ' ImportTable's own rows.
                ImportSet.Tables(If_Import).ImportRow(Rows)
            Next
            Dim ViewForm As New Form
            With ViewForm
                .Text = "Original File"
                .FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
                .ShowInTaskbar = False
                .Icon = Main.Icon

                Dim Dg As New DataGridView
                With Dg
                    .Dock = DockStyle.Fill
                    .DataSource = ImportSet.Tables(If_Import)
                    ' Editing is limited to code, and adding and deleting rows is turned off, so
                    ' the popup is view-only.
                    .EditMode = DataGridViewEditMode.EditProgrammatically
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                End With

                .Controls.Add(Dg)
            End With

            ViewForm.ShowDialog()

        Catch
            Dialogs.MessageBox("System error - Cancelling View Command", 2, 0, False, DialogResult.OK)
        End Try


    End Sub
    Private Sub M_Form_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Close still goes through the FormClosing busy check.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the import grid's rows that carry no error to the database table they came from;
    ''' for the file table, each written file's entries in If_Import go in with it. A row whose key
    ''' is already in the database updates it, any other row is added. Current_Adapter writes
    ''' them, so each row is time-stamped.
    ''' </summary>
    Private Sub ImportButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Leaves when Main.CheckState is true; otherwise it raises BusyState, which is released
        ' after the Try whether or not the import worked.
        If Main.CheckState Then
            Exit Sub
        Else
            Main.BusyState = True
        End If
        Main.SetStatusMessage("Importing data")
        Dim Rows As New List(Of DataRow)
        Dim Entries As New List(Of DataRow)
        Try
            ' Only rows the grid shows are candidates, so an active code filter also limits what
            ' gets imported. Rows with error text and the new-row placeholder are skipped.
            For Each GridRow As DataGridViewRow In ImportGrid.Rows
                If Not GridRow.IsNewRow AndAlso GridRow.ErrorText = String.Empty Then
                    ' DataBoundItem is the DataRowView behind the grid row, and Row gives the
                    ' underlying row in ImportTable.
                    Rows.Add(CType(GridRow.DataBoundItem, DataRowView).Row)
                    If ImportTable_View.DataMember = Master_Details Then
                        ' In the file view, each imported file also brings the entries whose
                        ' Main_Files_List equals its ID.
                        Entries.AddRange(ImportTable.Tables(If_Import).Select(Main_Files_List & " = '" & GridRow.Cells(MasterFileID).Value & singleqote))
                    End If
                End If
            Next
            ' The file rows are written before their entries.
            WriteRows(ImportTable_View.DataMember, Rows)
            If Entries.Count > 0 Then WriteRows(If_Import, Entries)
            Dialogs.MessageBox("Import complete", 3, 0, False, DialogResult.OK)
        Catch
            Dialogs.MessageBox("Error Importing Data", 3, 0, False, DialogResult.OK)
            ' Any failure shows a message and calls Main.CreateDump; rows written before the
            ' failure stay written.
            Main.CreateDump()
        End Try
        Main.BusyState = False
        Main.ClearStatusMessage()
    End Sub

    ''' <summary>
    ''' Reloads the whole database table, merges the given rows into it by key, and sends the
    ''' changes back through Current_Adapter.
    ''' </summary>
    Private Sub WriteRows(ByVal TableName As String, ByVal Rows As List(Of DataRow))
        Current_Adapter.SelectCommand.CommandText = "SELECT * FROM " & TableName
        ' Earlier checks leave a @FileID parameter on this shared command, so it is removed before
        ' a plain SELECT is run.
        Current_Adapter.SelectCommand.Parameters.Clear()
        ' The table is cleared and refilled so it matches the database, and the freshly loaded
        ' rows count as unchanged and are not sent back.
        SELNEZOTable.Tables(TableName).Clear()
        Current_Adapter.Fill(SELNEZOTable.Tables(TableName))
        ' Main.GetAdaptorCommands is called after the fill and before Update, which needs commands
        ' for the added and changed rows.
        Main.GetAdaptorCommands(Current_Adapter)
        For Each Row As DataRow In Rows
            ' Upsert matches rows by primary key. For example, key K1, found in both the database
            ' and the import, becomes a Modified row and is sent as an update; key K2, found only
            ' in the import, becomes an Added row and is inserted.
            SELNEZOTable.Tables(TableName).LoadDataRow(Row.ItemArray, LoadOption.Upsert)
        Next
        ' Update sends each changed row, and each one fires RowUpdating and so goes through
        ' TimeStamp first.
        Current_Adapter.Update(SELNEZOTable.Tables(TableName))
    End Sub

End Class
