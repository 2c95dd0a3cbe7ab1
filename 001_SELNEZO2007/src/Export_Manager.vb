Imports System.Data.SqlClient
Imports System.ComponentModel

''' <summary>
''' Form that gathers design data for export and saves it to a user-chosen file. The user picks an
''' export type, then selects items in the list. Station and project exports share the form-level
''' connection, the adapters and the Export_Data dataset, so each export path first empties tables
''' before filling them. Each path writes Export_Data as XML into Main.GetDirectory and passes that
''' file to Main.EncryptFile together with the user's chosen path.
''' </summary>
Public Class Export_Manager
    ' Data Container
    Dim SqlConn As New SqlClient.SqlConnection(CStr(Main.ConnectionSource))

    ''' <summary>
    ''' Has no query of its own; the Project routine sets its CommandText to a new table query
    ''' before each Fill.
    ''' </summary>
    Dim sqlAdapter As New SqlClient.SqlDataAdapter(String.Empty, SqlConn)
    ''' <summary>
    ''' Loads station rows into the DesignDataSet_Name table. FilterComboBox_TextChanged swaps its
    ''' CommandText between the plain command and a project-filtered one, and that choice persists
    ''' for later fills.
    ''' </summary>
    Dim sqlAdapter2 As New SqlClient.SqlDataAdapter(StationCriteriaSelectCommand, SqlConn)
    ''' <summary>
    ''' Loads the rows whose Project_ID values populate both the filter and destination combo boxes.
    ''' </summary>
    Dim sqlAdapter3 As New SqlClient.SqlDataAdapter(ProjectCriteriaSelectCommand, SqlConn)

    ''' <summary>
    ''' The schema comes from Main.GetFilePath. Every table name used by name in this form must
    ''' exist in it, because DataTableCollection returns Nothing for an unknown name and the
    ''' following Fill or Rows access then fails.
    ''' </summary>
    Dim Export_Data As New SchemaLoadedDataSet(CStr(Main.GetFilePath))
    Dim BindingSource_Export_Data As New BindingSource(Export_Data, DesignDataSet_Name)

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()

    End Sub

    Private Sub Export_Manager_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Main.MakeInactiveMenuItem.Enabled = False
    End Sub

    Private Sub Export_Manager_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' While Main.CheckState() reports scrolling, closing is cancelled and Main.StopLoop is raised.
    ''' The export loops that poll StopLoop can then abort, and the user closes again afterwards.
    ''' </summary>
    Private Sub Export_Manager_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' mouse activity 
        If Main.CheckState() = True Then
            MessageDialogs.ShowMessage("Mouse Scroll in Progress. Please Wait.", 3, 0, False, DialogResult.OK)
            Main.StopLoop = True
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The leading empty entry gives a choice that reaches the Else branch of
    ''' ExportTypeComboBox_TextChanged, which disables the item, filter and destination controls.
    ''' </summary>
    Private Sub Export_Manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ExportTypeComboBox.Items
            .Clear()
            .Add(String.Empty)
            .Add("Station Criteria")
            .Add("Project Criteria")
        End With

    End Sub

    ''' <summary>
    ''' Typing in the combo box re-runs the TextChanged logic, so the lists also follow keyboard
    ''' edits.
    ''' </summary>
    Private Sub ExportTypeComboBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExportTypeComboBox.KeyUp
        Call ExportTypeComboBox_TextChanged(sender, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Rebuilds the export item list for the chosen type. Project Criteria shows fixed captions
    ''' that the Project routine in ExportButton_Click maps to table names. Station Criteria loads
    ''' station rows and project IDs from the database. Any other text disables the dependent
    ''' controls.
    ''' </summary>
    Private Sub ExportTypeComboBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportTypeComboBox.TextChanged

        ' mouse activity
        If Main.CheckState() = True Then
            Exit Sub
        End If

        ExportItemsListBox.Items.Clear()

        If ExportTypeComboBox.Text = "Project Criteria" Then
            ' Detaches any data source so the manual Items.Add calls below are allowed; a bound
            ' ListBox rejects direct changes to Items.
            ExportItemsListBox.DataSource = Nothing

            Export_Data.Clear()
            With ExportItemsListBox.Items
                .Clear()
                ' These captions are compared by exact text in the Project routine.
                ' "tbl_Project_Value" matches no branch there and is used unchanged as a table
                ' name.
                .Add("Project Factors")
                .Add("Contingency Factors")
                .Add("Project Configurations")
                .Add("Project Information and History")
                .Add("tbl_Project_Value")
                .Add("Station Budgets")
                .Add("Wages")
            End With

            ExportItemsListBox.Enabled = True
            ' Filter and destination only affect station exports, so they are turned off for
            ' project exports.
            FilterComboBox.Enabled = False
            DestinationComboBox.Enabled = False
        ElseIf ExportTypeComboBox.Text = "Station Criteria" Then

            Export_Data.Clear()
            ' Uses whatever command sqlAdapter2 currently holds, which may still carry a project
            ' filter set earlier by FilterComboBox_TextChanged. Export_Data was just cleared, so
            ' rows from earlier loads are not repeated.
            sqlAdapter2.Fill(Export_Data.Tables(DesignDataSet_Name))
            If Export_Data.Tables(DesignDataSet_Name).Rows.Count > 0 Then

                With ExportItemsListBox.Items
                    .Clear()
                    Dim Row As DataRow
                    For Each Row In Export_Data.Tables(DesignDataSet_Name).Rows
                        ' Item text starts with the station ID followed by " - ".
                        ' ExportButton_Click hands each selected item to Main.SearchStringValue.
                        ' For example, ID 12, Station_Name "North" and Owner_Name "Owner A" give
                        ' "12 - North (Owner A".
                        .Add(Row("ID") & " - " & Row("Station_Name") & " (" & Row("Owner_Name"))
                    Next
                End With

            End If
            ' Project IDs from this fill go into both combo boxes, one entry per row.
            sqlAdapter3.Fill(Export_Data.Tables("tbl_Budget_Master"))
            If Export_Data.Tables("tbl_Budget_Master").Rows.Count > 0 Then

                With FilterComboBox.Items
                    .Clear()
                    ' "None" at index 0 is the value that FilterComboBox_TextChanged and
                    ' ExportButton_Click treat as "no project chosen".
                    .Insert(0, "None")

                    DestinationComboBox.Items.Clear()
                    DestinationComboBox.Items.Insert(0, "None")

                    Dim Row As DataRow
                    For Each Row In Export_Data.Tables("tbl_Budget_Master").Rows
                        .Add(Row("Project_ID"))
                        DestinationComboBox.Items.Add(Row("Project_ID"))
                    Next
                End With

            End If
            ExportItemsListBox.Enabled = True
            FilterComboBox.Enabled = True
            DestinationComboBox.Enabled = True
        Else
            ExportItemsListBox.Enabled = False
            FilterComboBox.Enabled = False
            DestinationComboBox.Enabled = False
        End If

        ' New list items start unselected, so the toggle button is reset to its select state.
        BtnAll.Text = "Select All" ' Changes Button Text
    End Sub

    ''' <summary>
    ''' Export driver. Station Criteria falls through past the Select Case: it builds a query pair
    ''' per selected station, then adds the related project, budget, value, source, wage and image
    ''' data. Project Criteria jumps to the Project label and loads whole tables. Both paths write
    ''' XML to Main.GetDirectory and pass it to Main.EncryptFile with the chosen file name. They
    ''' also reset the status, progress and busy state on every exit after BusyState is set.
    ''' </summary>
    Private Sub ExportButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportButton.Click

        ' mouse activity
        If Main.CheckState() = True Then
            Exit Sub
        End If

        Dim k As Integer = 0
        ' Filled only on the Project path, with one table name per selected caption.
        Dim ExportItem_Index() As Object ' holds index orders for export tables

        ' Checking Selection for Export Data Type SELECTION
        Select Case ExportTypeComboBox.Text
            ' Left empty on purpose: the station export continues with the code after End Select.
            Case "Station Criteria"
                ' STATION CRITERIA ROUTINE CODE BELOW HERE 
            Case "Project Criteria"
                ' Skips the whole station section. The Project label near the end does its own
                ' check for an empty selection.
                GoTo Project ' GO TO PROJECT CRITERIA ROUTINE
            Case Else
                MessageDialogs.ShowMessage("Please Select Export Type From List.", 3, 0, False, DialogResult.OK)
                Exit Sub
        End Select

        If ExportItemsListBox.SelectedItems.Count = 0 Then
            MessageDialogs.ShowMessage("No Export Item Selected. Please Select From List. ", 3, 0, False, DialogResult.OK) ' User message
            Exit Sub
        End If

        ' Updating Status Bar
        Main.SetStatusMessage("Please Wait.")

        Dim ColumnName As String = String.Empty ' holds column name
        Dim Selected_Items() As Main.LabelPair ' holds list of selected values
        ' Two query entries per selected item, one targeting DesignDataSet_Name and one targeting
        ' tbl_Criteria_Source. With 3 stations selected the bounds are 0 to 5, and k advances by 2
        ' per item.
        ReDim Selected_Items((ExportItemsListBox.SelectedItems.Count * 2) - 1) ' setting array size and bounds

        k = 0 ' set array index to zero
        Main.BusyState = True ' ENABLING PROGRESS BAR FEEDBACK
        Main.SetStatusMessage("Preaparing Data Set for Export.")
        Main.InitialiseProgressBar(ExportItemsListBox.SelectedItems.Count, 0, 1) ' editing progress bar values
        ' Removes rows but keeps the schema, so rows left over from list loading or a previous
        ' export do not reach the file.
        For Each Table As DataTable In Export_Data.Tables
            Table.Rows.Clear()
        Next

        Try

            For Each ExportItem As String In ExportItemsListBox.SelectedItems

                ' The returned text is placed straight after WHERE in both queries below, followed
                ' by a single quote character.
                ColumnName = Main.SearchStringValue(ExportItem) ' getting column index for dataset

                Selected_Items(k).Caption = "SELECT * FROM tbl_Criteria_Values WHERE " & ColumnName & "'"
                Selected_Items(k).Value = DesignDataSet_Name
                k += 1

                ' With no destination the source query uses only the fragment. Otherwise it also
                ' requires Project_ID to equal the destination text, with any single quote doubled
                ' so it stays inside the literal.
                If DestinationComboBox.Text = "None" Or DestinationComboBox.Text = String.Empty Then
                    Selected_Items(k).Caption = "SELECT * FROM tbl_Criteria_Source WHERE " & ColumnName & "'"
                Else
                    Selected_Items(k).Caption = "SELECT * FROM tbl_Criteria_Source WHERE " & ColumnName & " <> 'NULL' AND Project_ID = '" & DestinationComboBox.Text.Replace("'", "''") & "'"
                End If
                Selected_Items(k).Value = "tbl_Criteria_Source"
                k += 1

                Main.UpdateProgressBar(0) ' Updating progress bar current value
            Next
            ' Each LabelPair carries query text in Caption and a target table name in Value.
            ' Main.Fill_Dataset receives the array and the dataset, and its result replaces
            ' Export_Data.
            Export_Data = Main.Fill_Dataset(Selected_Items, Export_Data)
        Catch
            ' A failure anywhere in building or filling ends the export; status, progress and
            ' BusyState are restored before leaving.
            MessageDialogs.ShowMessage("Unable to Export Data.", 3, 0, False, DialogResult.OK)
            Main.ClearStatusMessage()
            Main.ResetProgressBar()
            Main.BusyState = False
            Export_Data.Dispose()
            Exit Sub
        End Try

        ' Related data is gathered only when at least one station row came back; otherwise control
        ' reaches the "No Data" message further down.
        If Export_Data.Tables(DesignDataSet_Name).Rows.Count > 0 Then
            Dim sqlDest As New SchemaLoadedDataSet(CStr(Main.GetFilePath))
            Dim sqlAdapter_dest As New SqlClient.SqlDataAdapter(String.Empty, SqlConn)
            Dim i As Long = 0

            'Exporting Project Criteria  
            Dim Project_List As New List(Of String)
            Dim Project_List1 As New List(Of String)
            ' The query arrays start with one element and grow with ReDim Preserve; i is always
            ' the next free slot.
            Dim Project_Items(0) As Main.LabelPair

            Main.SetStatusMessage("Reading Project Criteria.")
            Main.InitialiseProgressBar(Export_Data.Tables("tbl_Criteria_Source").Rows.Count, 0, 1)

            For Each Row As DataRow In Export_Data.Tables("tbl_Criteria_Source").Rows
                Try
                    ' Only the first row for a project queues queries. Source rows with
                    ' Project_IDs P1, P1, P2 queue factors queries for P1 and P2 only.
                    If Not Project_List.Contains(Row("Project_ID")) Then
                        ReDim Preserve Project_Items(i)
                        Project_Items(i).Caption = "SELECT * FROM tbl_Project_Factors WHERE Project_ID = '" & Row("Project_ID") & "'"
                        Project_Items(i).Value = "tbl_Project_Factors"
                        Project_List.Add(Row("Project_ID"))
                        i += 1

                        ' The array grows before the code knows whether the revision date is new.
                        ' If it is not new, i stays put and the next project's ReDim Preserve
                        ' reuses that slot.
                        ReDim Preserve Project_Items(i)
                        If Not Project_List1.Contains(Row("Project_RevisionDate")) Then
                            Project_Items(i).Caption = "SELECT * FROM tbl_Project_History WHERE Project_RevisionDate = '" & Row("Project_RevisionDate") & "'"
                            ' History rows go into tbl_Budget_Master, which the budget loop below
                            ' reads for Budget_ID.
                            Project_Items(i).Value = "tbl_Budget_Master"
                            Project_List1.Add(Row("Project_RevisionDate"))
                            i += 1
                        End If

                    End If
                Catch ex As Exception
                End Try
                Main.UpdateProgressBar(0)
                ' Main.StopLoop is raised by FormClosing. The loop cleans up and clears the flag
                ' so that later loops are not stopped at once.
                If Main.StopLoop = True Then
                    Main.ResetProgressBar()
                    Main.ClearStatusMessage()
                    Export_Data.Dispose()
                    Main.BusyState = False
                    Main.StopLoop = False
                    Exit Sub
                End If
            Next
            Export_Data = Main.Fill_Dataset(Project_Items, Export_Data)


            'Exporting Project Budget Values To The Browser
            Dim Budget_Items(0) As Main.LabelPair

            Main.SetStatusMessage("Reading Project Budget Values.")
            Main.InitialiseProgressBar(Export_Data.Tables("tbl_Budget_Master").Rows.Count, 0, 1)

            i = 0
            For Each Row As DataRow In Export_Data.Tables("tbl_Budget_Master").Rows
                Try
                    ' Each distinct non-empty Budget_ID queues one tbl_Budget_Values query
                    ' targeted at tbl_Budget_Master. Rows whose fields cannot be compared are
                    ' skipped by the empty Catch.
                    If Row("Budget_ID") <> String.Empty Then
                        If Not Project_List1.Contains(Row("Budget_ID")) Then
                            ReDim Preserve Budget_Items(i)
                            Budget_Items(i).Caption = "SELECT * FROM tbl_Budget_Values WHERE Budget_ID = '" & Row("Budget_ID") & "'"
                            Budget_Items(i).Value = "tbl_Budget_Master"
                            Project_List1.Add(Row("Budget_ID"))
                            i += 1
                        End If
                    End If
                Catch ex As Exception
                End Try
                Main.UpdateProgressBar(0)
            Next
            Export_Data = Main.Fill_Dataset(Budget_Items, Export_Data)

            ' Exporting Project Values
            Export_Data.Tables("tbl_Project_Value").Clear()
            ' Loads every project value row into the separate sqlDest dataset. The loop below then
            ' copies into Export_Data only those rows whose Project_ID appears in
            ' tbl_Budget_Master.
            sqlAdapter_dest.SelectCommand.CommandText = ExportProjectValueSelect
            sqlAdapter_dest.Fill(sqlDest.Tables("tbl_Project_Value"))

            Main.SetStatusMessage("Reading Project Parameters.")
            Main.InitialiseProgressBar(Export_Data.Tables("tbl_Budget_Master").Rows.Count, 0, 1)
            For Each Row As DataRow In Export_Data.Tables("tbl_Budget_Master").Rows
                i = 0
                Try
                    ' The Ticks of LookupRow's result is used as a row index into the looked-up
                    ' table, and -1 is treated as "not found".
                    i = sqlDest.LookupRow("tbl_Project_Value", "Project_ID", "Project_ID", Row("Project_ID")).Ticks
                    If i <> -1 Then
                        ' The second lookup stops a project's value row from being imported twice
                        ' when several budget rows share that Project_ID.
                        If Export_Data.LookupRow("tbl_Project_Value", "Project_ID", "Project_ID", Row("Project_ID")).Ticks = -1 Then
                            ' Inserting values into export dataset
                            Export_Data.Tables("tbl_Project_Value").ImportRow(sqlDest.Tables("tbl_Project_Value").Rows(i))
                        End If
                    End If
                Catch ex As Exception
                End Try
                Main.UpdateProgressBar(0)
            Next

            ' Collecting Project Source
            sqlDest.Tables("tbl_Budget_Master").Clear()
            ' Reloads sqlDest's tbl_Budget_Master from ExportTemporary; it becomes the lookup
            ' source for the station loop below.
            sqlAdapter_dest.SelectCommand.CommandText = ExportTemporary
            sqlAdapter_dest.Fill(sqlDest.Tables("tbl_Budget_Master"))

            Main.SetStatusMessage("Reading Project Source Data.")
            Main.InitialiseProgressBar(Export_Data.Tables(DesignDataSet_Name).Rows.Count, 0, 1)
            Dim Project_Filter As String = String.Empty
            Dim Project_Source As New SchemaLoadedDataSet(CStr(Main.GetFilePath))
            Dim Project_Source_Table As New DataTable

            ' Copies a station row into Project_Source only if tbl_Criteria_Source holds a row
            ' with Project_ID equal to that station's ID. Stations without such a row drop out
            ' when the tables are swapped below.
            For Each Row As DataRow In Export_Data.Tables(DesignDataSet_Name).Rows
                ' DataTable.Select filter text; a station with ID 12 gives "Project_ID = '12'".
                Project_Filter = "Project_ID = '" & Row("ID") & "'"
                Dim Row_test() As DataRow = Export_Data.Tables("tbl_Criteria_Source").Select(Project_Filter)

                If Row_test.Length > 0 Then

                    Project_Source.Tables(DesignDataSet_Name).ImportRow(Row) ' copying existing project source into Project_Source
                    i = 0
                    Try
                        ' The inner lookup finds Row("Project_ID"), and its Label becomes the key
                        ' for the outer lookup. The outer lookup's Ticks is the index of the row
                        ' copied into Export_Data.
                        i = sqlDest.LookupRow("tbl_Budget_Master", "Project_ID", "Project_ID", sqlDest.LookupRow("tbl_Budget_Master", "Project_ID", "Project_ID", Row("Project_ID")).Label).Ticks
                        If i <> -1 Then
                            ' Inserting values into export dataset
                            Export_Data.Tables("tbl_Budget_Master").ImportRow(sqlDest.Tables("tbl_Budget_Master").Rows(i))
                        End If
                    Catch ex As Exception
                    End Try
                End If
                Main.UpdateProgressBar(0)
            Next

            ' Swaps in the filtered station table. It must be removed from Project_Source first,
            ' because a DataTable can belong to only one DataSet and Tables.Add rejects a table
            ' that still has an owner.
            Project_Source_Table = Project_Source.Tables(DesignDataSet_Name)
            Project_Source.Tables.Remove(DesignDataSet_Name)
            Export_Data.Tables.Remove(DesignDataSet_Name)
            Export_Data.Tables.Add(Project_Source_Table)

            'Exporting Wage Values into Datatable
            Dim sqlSource2 As New SchemaLoadedDataSet(CStr(Main.GetFilePath))
            Dim Wage_Items(0) As Main.LabelPair
            Dim Wage_List As New List(Of String)

            ' setting temp selection
            sqlAdapter_dest.SelectCommand.CommandText = ExportTemporary

            ' Exporting temporary table into memory
            sqlAdapter_dest.Fill(sqlDest.Tables("tbl_Budget_Master"))

            Main.SetStatusMessage("Reading Wage Factors.")
            Main.InitialiseProgressBar(Export_Data.Tables("tbl_Budget_Master").Rows.Count, 0, 1)

            i = 0
            For Each Row As DataRow In Export_Data.Tables("tbl_Budget_Master").Rows
                Try
                    ' Each distinct non-empty Budget_ID queues one wage query using that value as
                    ' Wage_ID. Wage_List is separate, so IDs already recorded in Project_List1 are
                    ' still queued here.
                    If Row("Budget_ID") <> String.Empty Then
                        If Not Wage_List.Contains(Row("Budget_ID")) Then
                            ReDim Preserve Wage_Items(i)
                            Wage_Items(i).Caption = "SELECT * FROM tbl_Wages_Values WHERE Wage_ID = '" & Row("Budget_ID") & "'"
                            Wage_Items(i).Value = "tbl_Budget_Master"
                            Wage_List.Add(Row("Budget_ID"))
                            i += 1
                        End If
                    End If
                Catch ex As Exception
                End Try
                Main.UpdateProgressBar(0)
            Next

            ' Nothing is passed as the dataset argument. The rows are read from the returned
            ' dataset's tbl_Budget_Master and copied one by one, and a row that fails to import is
            ' skipped.
            sqlSource2 = Main.Fill_Dataset(Wage_Items, Nothing)

            ' Inserting Wage ID
            For Each Row As DataRow In sqlSource2.Tables("tbl_Budget_Master").Rows
                Try
                    Export_Data.Tables("tbl_Budget_Master").ImportRow(Row)
                Catch
                End Try
            Next

            ' For each remaining station row, the file named in Image_Data is read whole and
            ' stored with the station ID in tbl_Image_Master. A missing or unreadable file skips
            ' that station through the empty Catch.
            Dim ImportImageFilePath As String = String.Empty ' empty string to hold image path
            Dim ImportImageFiles As DataTable = New DataTable("tbl_Image_Master")
            Dim ImportImageFiles_row As DataRow
            Dim ImportImageBytes() As Byte ' empty byte array to hold image data file
            Dim fs As System.IO.FileStream ' file streaming variable
            Dim br As System.IO.BinaryReader ' Binary Reader variable
            Dim img_count As Long = 0

            Main.SetStatusMessage("Reading Images From Files.")
            Main.InitialiseProgressBar(Export_Data.Tables(DesignDataSet_Name).Rows.Count, 0, 1)
            Export_Data.Tables("tbl_Image_Master").Clear()
            For Each Row As DataRow In Export_Data.Tables(DesignDataSet_Name).Rows
                Try
                    ImportImageFilePath = Row("Image_Data")
                    fs = New System.IO.FileStream(ImportImageFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ReDim ImportImageBytes(-1) 'resetting image byte data array

                    br = New System.IO.BinaryReader(fs)
                    ImportImageFiles = Export_Data.Tables("tbl_Image_Master")

                    ' FileLen gives the length in bytes, so a 2048-byte file yields a 2048-element
                    ' array. ReadBytes returns fewer bytes if the stream ends sooner.
                    ImportImageBytes = br.ReadBytes(FileLen(ImportImageFilePath)) ' getting bytes from file

                    ImportImageFiles_row = ImportImageFiles.NewRow
                    ImportImageFiles_row("Image_Data") = ImportImageBytes
                    ImportImageFiles_row("ID") = Row("ID")
                    ImportImageFiles.Rows.Add(ImportImageFiles_row)
                    img_count += 1

                Catch
                Finally
                    ' The reader and stream are set to Nothing after closing, so a later pass
                    ' whose FileStream constructor fails does not close objects from the previous
                    ' pass.
                    If br IsNot Nothing Then br.Close()
                    If fs IsNot Nothing Then fs.Close()
                    br = Nothing
                    fs = Nothing
                End Try

                Main.UpdateProgressBar(0)
            Next

        End If

        ' The file is written only when station rows survived the filtering above.
        If Export_Data.Tables(DesignDataSet_Name).Rows.Count > 0 Then ' EXPORTING DATA TO XML FILE

            Dim FileSaveDialog As New SaveFileDialog
            Dim Result As DialogResult = DialogResult.Cancel
            Dim FileName As String = String.Empty

            With FileSaveDialog
                .Filter = "XML Database(*.xml)|*.xml|All files (*.*)|*.*"
                .Title = "EXPORT DESIGN DATA"
            End With

            Result = FileSaveDialog.ShowDialog
            If Result = DialogResult.OK Then ' IS OK BUTTON CLICKED?
                Try
                    Dim iv() As Byte = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                    Dim key() As Byte = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                                    &H0, &H0, &H0, &H0}

                    ' Export_Data is first written as XML to this fixed file in Main.GetDirectory.
                    ' Main.EncryptFile then takes that file, the chosen destination, iv and key.
                    Dim Export_Xml_Path As String = Main.GetDirectory & "\Export_Data.xml"

                    FileName = FileSaveDialog.FileName
                    Export_Data.WriteXml(Export_Xml_Path)

                    'encrypting data file
                    Main.EncryptFile(Export_Xml_Path, FileName, iv, key)

                Catch
                    ' Any failure writing or encrypting ends the export with a message and
                    ' restores the status, progress and busy state.
                    MessageDialogs.ShowMessage("Unable to Export Data. Please Check Source Directory.", 3, 0, False, DialogResult.OK)
                    Main.ClearStatusMessage() ' clearing status bar text
                    Main.ResetProgressBar() ' reset progress bar 
                    Main.BusyState = False
                    Exit Sub
                End Try
            Else
                Main.ClearStatusMessage() ' clearing status bar text
                Main.ResetProgressBar() ' reset progress bar 
                Main.BusyState = False ' CANCEL PROGRESS BAR
                Exit Sub
            End If
        Else
            MessageDialogs.ShowMessage("No Data. Export Cancelled.", 3, 0, False, DialogResult.OK)
            Main.ClearStatusMessage() ' clearing status bar text
            Main.ResetProgressBar() ' reset progress bar 
            Main.BusyState = False ' CANCEL PROGRESS BAR
            Exit Sub
        End If

        MessageDialogs.ShowMessage("Data Export Successful.", 3, 0, False, DialogResult.OK) ' Prompt user of successfull process
        Main.ClearStatusMessage() ' clearing status bar text
        Main.ResetProgressBar() ' reset progress bar 
        Main.BusyState = False ' CANCEL PROGRESS BAR

        Exit Sub

' Project Criteria routine, reached only through GoTo, so none of the station variables above are
' set here.
Project: ' PROJECT CRITERIA EXPORT ROUTINE

        k = ExportItemsListBox.SelectedItems.Count ' measure number of selected items
        ' With no selection this becomes ReDim (-1), which VB allows as an empty array, so the
        ' check below can run safely.
        ReDim ExportItem_Index(k - 1) ' setting array size for export table index

        If k = 0 Then
            MessageDialogs.ShowMessage("No Export Item Selected. Please Select Item to Export.", 3, 0, False, DialogResult.OK) ' User message
            Exit Sub
        End If

        ' Updating Status Bar
        Main.BusyState = True
        Main.SetStatusMessage("Preaparing Data Set for Export.")
        Main.InitialiseProgressBar(k - 1, 0, 1) ' editing progress bar values

        ' Maps each selected caption to the table to load. "Project Factors" and "Project
        ' Information and History" both map to tbl_Project_Factors. The Wages entry is a longer
        ' string that is used both as query text and as the table name for Fill.
        For j As Integer = 0 To k - 1
            ' Define what is to be done
            If ExportItemsListBox.SelectedItems(j) = "Contingency Factors" Then
                ExportItem_Index(j) = "tbl_Contingency_Factors"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Project Factors" Then
                ExportItem_Index(j) = "tbl_Project_Factors"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Project Configurations" Then
                ExportItem_Index(j) = "tbl_Budget_Master"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Station Criteria" Then
                ExportItem_Index(j) = "tbl_Criteria_Source"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Project Information and History" Then
                ExportItem_Index(j) = "tbl_Project_Factors"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Station Budgets" Then
                ExportItem_Index(j) = "tbl_Budget_Values"
            ElseIf ExportItemsListBox.SelectedItems(j) = "Wages" Then
                ExportItem_Index(j) = "tbl_Wages__Station_Master.Continent,Country,State,Region,Wage_Rate_Day_Normal,Wage_Rate_Day_OT1,Wage_Rate_Day_OT2,Wage_Rate_Night_Normal,Wage_Rate_Night_OT1,Wage_Rate_Night_OT2"
            Else
                ' Captions with no mapping, such as "tbl_Project_Value", are used unchanged as
                ' table names.
                ExportItem_Index(j) = ExportItemsListBox.SelectedItems(j)
            End If
            Main.UpdateProgressBar(0)
        Next


        Main.SetStatusMessage("Reading Data Tables.") ' update status bar process
        Main.InitialiseProgressBar(ExportItem_Index.Length, 0, 1)

        For Each ExportItem As String In ExportItem_Index
            ' The command is DesignDataSet_SelectAll followed directly by the table text. For
            ' "tbl_Budget_Values" the result is filled into Export_Data's table of the same name.
            sqlAdapter.SelectCommand.CommandText = DesignDataSet_SelectAll & ExportItem
            sqlAdapter.Fill(Export_Data.Tables(ExportItem))
            Main.UpdateProgressBar(0)
            ' Same StopLoop abort as in the station path, polled after each table.
            If Main.StopLoop = True Then
                Main.ResetProgressBar()
                Main.ClearStatusMessage()
                Export_Data.Dispose()
                Main.BusyState = False
                Main.StopLoop = False
                Exit Sub
            End If
        Next

        Dim SaveDialog As New SaveFileDialog
        Dim SaveResult As DialogResult = DialogResult.Cancel
        Dim SaveFileName As String = String.Empty

        With SaveDialog
            .Filter = "XML Database(*.xml)|*.xml|All files (*.*)|*.*"
            .Title = "EXPORT DESIGN DATA"
        End With
        SaveResult = SaveDialog.ShowDialog
        If SaveResult = DialogResult.OK Then ' IS OK BUTTON CLICKED?
            Try
                Dim iv() As Byte = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                Dim key() As Byte = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, _
                                                &H0, &H0, &H0, &H0}

                ' Same write-then-encrypt step as the station path, using the same fixed XML file
                ' in Main.GetDirectory.
                Dim Export_Xml_Path As String = Main.GetDirectory & "\Export_Data.xml"
                SaveFileName = SaveDialog.FileName
                Export_Data.WriteXml(Export_Xml_Path)

                'encrypting data file
                Main.EncryptFile(Export_Xml_Path, SaveFileName, iv, key)
            Catch
                MessageDialogs.ShowMessage("Unable to Export Data. Please Check Source Directory.", 3, 0, False, DialogResult.OK)
                Main.ClearStatusMessage() ' clearing status bar text
                Main.ResetProgressBar() ' reset progress bar 
                Main.BusyState = False
                Exit Sub
            End Try
        Else
            Main.ClearStatusMessage() ' clearing status bar text
            Main.ResetProgressBar() ' reset progress bar 
            Main.BusyState = False ' CANCEL PROGRESS BAR
            Exit Sub
        End If

        MessageDialogs.ShowMessage("Data Export Successful.", 3, 0, False, DialogResult.OK) ' Prompt user of successfull process
        Main.ClearStatusMessage() ' clearing status bar text
        Main.ResetProgressBar() ' reset progress bar 
        Main.BusyState = False
    End Sub

    ''' <summary>
    ''' Toggles the whole list between selected and unselected, using the button caption as the
    ''' current state.
    ''' </summary>
    Private Sub BtnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAll.Click

        ' toggle state change
        If BtnAll.Text = "Select All" Then
            For i As Integer = 0 To ExportItemsListBox.Items.Count - 1
                ExportItemsListBox.SelectedItems.Add(ExportItemsListBox.Items(i))
            Next

            BtnAll.Text = "Unselect All"
            ' Repaints so the newly selected items show at once.
            ExportItemsListBox.Refresh()
        Else
            For i As Integer = 0 To ExportItemsListBox.Items.Count - 1
                ExportItemsListBox.SelectedItems.Remove(ExportItemsListBox.Items(i))
            Next

            BtnAll.Text = "Select All"

        End If
    End Sub

    ''' <summary>
    ''' Both combo boxes share this handler, so typing in DestinationComboBox also re-runs the
    ''' station filter query.
    ''' </summary>
    Private Sub FilterComboBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FilterComboBox.KeyUp, DestinationComboBox.KeyUp
        Call FilterComboBox_TextChanged(sender, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Reloads the station list according to the filter. "None" restores the plain command; any
    ''' other text filters on Project_ID.
    ''' </summary>
    Private Sub FilterComboBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterComboBox.TextChanged

        ' mouse activity
        If Main.CheckState() = True Then
            Exit Sub
        End If

        If FilterComboBox.Text = "None" Then
            sqlAdapter2.SelectCommand.CommandText = StationCriteriaSelectCommand
        Else
            ' Both uses of @Project_ID take the single parameter added below. Parameters are
            ' cleared first so that repeated changes do not add a second @Project_ID.
            sqlAdapter2.SelectCommand.CommandText = StationCriteriaSelectCommand & " WHERE Project_ID = @Project_ID AND Project_ID = @Project_ID"
            sqlAdapter2.SelectCommand.Parameters.Clear()
            sqlAdapter2.SelectCommand.Parameters.AddWithValue("@Project_ID", FilterComboBox.Text)
        End If

        Export_Data.Tables("Temp_Table").Clear()
        sqlAdapter2.Fill(Export_Data.Tables(DesignDataSet_Name))
        ' Rebuilds the list from every row now in the DesignDataSet_Name table. It uses the same
        ' text format as the Station Criteria branch, so ExportButton_Click reads these items the
        ' same way.
        With ExportItemsListBox.Items
            .Clear()
            If Export_Data.Tables(DesignDataSet_Name).Rows.Count > 0 Then
                Dim Row As DataRow
                For Each Row In Export_Data.Tables(DesignDataSet_Name).Rows
                    .Add(Row("ID") & " - " & Row("Station_Name") & " (" & Row("Owner_Name"))
                Next
            End If
        End With
    End Sub

    Private Sub DestinationComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestinationComboBox.SelectedIndexChanged

    End Sub

    Private Sub FilterComboBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles FilterComboBox.Validating

    End Sub

    Private Sub FilterComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterComboBox.SelectedIndexChanged

    End Sub

End Class
