Public Class Misc_Reports
    ''' <summary>
    ''' Shared connection for the table adapters below; each Fill opens and closes it as needed.
    ''' </summary>
    Private QCon_S As SqlClient.SqlConnection = New SqlClient.SqlConnection(Main.ConnectionSource)
    ''' <summary>
    ''' Besides filling tables, the SelectCommand text of these adapters is the start of the report
    ''' query, which Generate_Report picks by base.
    ''' </summary>
    Private Ad1 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Student_Records]", QCon_S)
    Private Ad2 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Faculty]", QCon_S)
    Private Ad3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Modules]", QCon_S)
    Private Ad4 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Student_Summary]", QCon_S)
    Private Ad5 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Students]", QCon_S)
    ''' <summary>
    ''' Holds the whole base table loaded when a base is chosen; each reload clears the matching
    ''' table first so rows are not doubled.
    ''' </summary>
    Private ReportSession As BackupDataSet = New BackupDataSet(Main.GetFilePath)
    ''' <summary>
    ''' Bracketed SQL table name of the chosen base, used in the FROM of the criteria queries in
    ''' FilterOption_Change; it stays Nothing until a base is picked.
    ''' </summary>
    Private TempTab As String
    ''' <summary>
    ''' DataSet table name of the chosen base, e.g. "Modules" for Module; it names both the target
    ''' table for Fill_Dataset and the table shown in the grid and the preview.
    ''' </summary>
    Private Tab_Name As String = String.Empty
    ''' <summary>
    ''' Column names for filters 1, 2 and 3 as returned by LinkTable; they are recomputed on every
    ''' filter change and spliced into the query text by Generate_Report.
    ''' </summary>
    Private TermSQL As String = String.Empty
    Private StudySQL As String = String.Empty
    Private SemSQL As String = String.Empty

    ''' <summary>
    ''' Result of the last Generate_Report run; Btn_Preview_Click opens the preview only when one of
    ''' its tables has rows.
    ''' </summary>
    Private ReportResult As BackupDataSet = New BackupDataSet(Main.GetFilePath)
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Blocks closing while Main reports an action in progress and raises StopLoop, so a running
    ''' loop in Generate_Report quits at its next row check; the user can then close again.
    ''' </summary>
    Private Sub Misc_Reports_FormClosing(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Main.CheckState() Then
            e.Cancel = True
            Dialogs.ShowMessageBox("Cannot operate while another action is in progress. Please wait either for action to get completed or use Cancel option to stop the current action.", 3, 0, False, DialogResult.OK)
            Main.StopLoop = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Loads the four base names, then calls Insert_Operation with Nothing so all three operator
    ''' lists get an initial fill.
    ''' </summary>
    Private Sub Misc_Reports_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Cmb_Base
            .Items.Clear()
            .Items.Add("Faculty")
            .Items.Add("Module")
            .Items.Add("Students")
            .Items.Add("Student Summary")
        End With
        Insert_Operation(Nothing)
    End Sub
    ''' <summary>
    ''' Refills the operator list beside one filter combo, or beside all three when Sender is
    ''' Nothing. With a combo it jumps to that filter's section and stops after it because the name
    ''' is non-empty. With Nothing every ThisCombo.Name access throws, the empty Catch swallows it,
    ''' and execution falls through all three sections in turn.
    ''' </summary>
    Sub Insert_Operation(Optional ByVal Sender As Object = Nothing)
        Dim ThisCombo As ComboBox = Sender
        Try
            ' A Sender whose name matches none of the three falls through to SetFilter_1 and exits
            ' after that section.
            If ThisCombo.Name = "Cmb_Filter1" Then GoTo SetFilter_1 Else If ThisCombo.Name = "Cmb_Filter2" Then GoTo SetFilter_2 Else If ThisCombo.Name = "Cmb_Filter3" Then GoTo SetFilter_3
        Catch

        End Try
SetFilter_1:
        ' Comparison filters (Like, <>, Not Like) offer All/Any/Exact; any other filter, including
        ' an empty one, offers Begins With/Ends With.
        If Cmb_Filter1.Text = "Like" Or Cmb_Filter1.Text = "<>" Or Cmb_Filter1.Text = "Not Like" Then
            With Cmb_Filter1_Op.Items
                .Clear()
                .Add("All")
                .Add("Any")
                .Add("Exact")
            End With
        Else
            With Cmb_Filter1_Op.Items
                .Clear()
                .Add("Begins With")
                .Add("Ends With")
            End With
        End If
        Try
            ' Reached with a Nothing Sender, this throws and is swallowed, which is what lets the
            ' next section run.
            If ThisCombo.Name <> String.Empty Then Exit Sub
        Catch

        End Try
SetFilter_2:
        If Cmb_Filter2.Text = "Like" Or Cmb_Filter2.Text = "<>" Or Cmb_Filter2.Text = "Not Like" Then
            With Cmb_Filter2_Op.Items
                .Clear()
                .Add("All")
                .Add("Any")
                .Add("Exact")
            End With
        Else
            With Cmb_Filter2_Op.Items
                .Clear()
                .Add("Begins With")
                .Add("Ends With")
            End With
        End If
        Try
            If ThisCombo.Name <> String.Empty Then Exit Sub
        Catch

        End Try
SetFilter_3:
        If Cmb_Filter3.Text = "Like" Or Cmb_Filter3.Text = "<>" Or Cmb_Filter3.Text = "Not Like" Then
            With Cmb_Filter3_Op.Items
                .Clear()
                .Add("All")
                .Add("Any")
                .Add("Exact")
            End With
        Else
            With Cmb_Filter3_Op.Items
                .Clear()
                .Add("Begins With")
                .Add("Ends With")
            End With
        End If
    End Sub
    ''' <summary>
    ''' Builds and runs the report query, then applies the optional GPA pass and the in-memory
    ''' programme filter. It returns at once if another action is in progress. The Finally block
    ''' clears the busy flag and progress bar even when an exception escapes; there is no Catch, so
    ''' the exception still reaches the caller.
    ''' </summary>
    Sub Generate_Report()
        If Main.CheckState() Then Exit Sub

        ' Unbinds the grid before the result dataset is replaced.
        DG_Misc.DataSource = String.Empty
        DG_Misc.Refresh()
        Dim TempAd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(String.Empty, QCon_S)
        Dim ResTab As New DataTable

        Dim F_1, F_2, F_3 As String
        Dim V_1, V_2, V_3 As String
        ' A single pair is enough because the whole query goes into element 0.
        Dim FilArray(0) As Main.LabelPair

        F_1 = String.Empty
        F_2 = String.Empty
        F_3 = String.Empty
        V_1 = String.Empty
        V_2 = String.Empty
        V_3 = String.Empty

        Main.SetStatusMessage(MSD_Mssg)
        Main.BusyState = True
        ' Progress runs 0 to 100 in the query phase; the GPA and programme loops later rescale it
        ' to one step per row.
        Main.InitialiseProgressBar(100, 0, 1)
        Try

            ' Maps the chosen operator to the fragment placed between column name and parameter.
            ' Ends With gives "= Null", Any gives "Not Null", Exact gives "Null", and Begins With,
            ' All or no choice give "<> Null".
            If Cmb_Filter1_Op.Text = "Ends With" Then
                F_1 = "= Null"
            ElseIf Cmb_Filter1_Op.Text = "Any" Then
                F_1 = "Not Null"
            ElseIf Cmb_Filter1_Op.Text = "Exact" Then
                F_1 = "Null"
            Else
                F_1 = "<> Null"
            End If

            If Cmb_Filter2_Op.Text = "Ends With" Then
                F_2 = "= Null"
            ElseIf Cmb_Filter2_Op.Text = "Any" Then
                F_2 = "Not Null"
            ElseIf Cmb_Filter2_Op.Text = "Exact" Then
                F_2 = "Null"
            Else
                F_2 = "<> Null"
            End If

            If Cmb_Filter3_Op.Text = "Ends With" Then
                F_3 = "= Null"
            ElseIf Cmb_Filter3_Op.Text = "Any" Then
                F_3 = "Not Null"
            ElseIf Cmb_Filter3_Op.Text = "Exact" Then
                F_3 = "Null"
            Else
                F_3 = "<> Null"
            End If
            Main.UpdateProgressBar(10)
            ' Free-text filters take their value from the search box and the others from the
            ' criteria combo. This list must match the one in FilterOption_Change that enables one
            ' control or the other, or the value would be read from a disabled control.
            If Cmb_Filter1.Text = DType9 Or Cmb_Filter1.Text = DType1 Or Cmb_Filter1.Text = DType3 Or Cmb_Filter1.Text = DType8 _
            Or Cmb_Filter1.Text = "ID" Or Cmb_Filter1.Text = DType22 Or Cmb_Filter1.Text = "Like" _
            Or Cmb_Filter1.Text = "<>" Or Cmb_Filter1.Text = "Not Like" Then
                V_1 = Txt_Filter1_Search.Text
            Else
                V_1 = Cmb_Filter1_Crit.Text
            End If

            If Cmb_Filter2.Text = DType9 Or Cmb_Filter2.Text = DType1 Or Cmb_Filter2.Text = DType3 Or Cmb_Filter2.Text = DType8 _
            Or Cmb_Filter2.Text = "ID" Or Cmb_Filter2.Text = DType22 Or Cmb_Filter2.Text = "Like" _
            Or Cmb_Filter2.Text = "<>" Or Cmb_Filter2.Text = "Not Like" Then
                V_2 = Txt_Filter2_Search.Text
            Else
                V_2 = Cmb_Filter2_Crit.Text
            End If

            If Cmb_Filter3.Text = DType9 Or Cmb_Filter3.Text = DType1 Or Cmb_Filter3.Text = DType3 Or Cmb_Filter3.Text = DType8 _
            Or Cmb_Filter3.Text = "ID" Or Cmb_Filter3.Text = DType22 Or Cmb_Filter3.Text = "Like" _
            Or Cmb_Filter3.Text = "<>" Or Cmb_Filter3.Text = "Not Like" Then
                V_3 = Txt_Filter3_Search.Text
            Else
                V_3 = Cmb_Filter3_Crit.Text
            End If

            Main.UpdateProgressBar(30)

            ' Only Ends With wraps the value in DQte on both sides.
            If F_1 = "= Null" Then V_1 = DQte & V_1 & DQte
            If F_2 = "= Null" Then V_2 = DQte & V_2 & DQte
            If F_3 = "= Null" Then V_3 = DQte & V_3 & DQte

            Main.UpdateProgressBar(50)

            ' Starts the query from the chosen base's SELECT text; any other base text, including
            ' none, falls back to Student_Summary.
            If Cmb_Base.Text = "Faculty" Then
                FilArray(0).Caption = Ad2.SelectCommand.CommandText
            ElseIf Cmb_Base.Text = "Module" Then
                FilArray(0).Caption = Ad3.SelectCommand.CommandText
            ElseIf Cmb_Base.Text = "Students" Then
                FilArray(0).Caption = Ad5.SelectCommand.CommandText
            Else
                FilArray(0).Caption = Ad4.SelectCommand.CommandText
            End If

            ' VB's And binds tighter than Or, so this holds when at least one filter is set and is
            ' not DType0. DType0 filters are left out of the SQL and applied after the fill.
            If Cmb_Filter1.Text <> String.Empty And Cmb_Filter1.Text <> DType0 Or Cmb_Filter2.Text <> String.Empty _
            And Cmb_Filter2.Text <> DType0 Or Cmb_Filter3.Text <> String.Empty And Cmb_Filter3.Text <> DType0 Then
                FilArray(0).Caption = FilArray(0).Caption & DLOr

                ' Each active filter appends its column, fragment and placeholder. AddLO is
                ' appended only when a later filter is also active, so no trailing connector is
                ' left.
                If Cmb_Filter1.Text <> String.Empty And Cmb_Filter1.Text <> DType0 And Cmb_Filter1.Text <> "<>" _
                And Cmb_Filter1.Text <> "Like" And Cmb_Filter1.Text <> "Not Like" Then
                    FilArray(0).Caption = FilArray(0).Caption & TermSQL & F_1 & "@V_1"
                    If Cmb_Filter2.Text <> String.Empty And Cmb_Filter2.Text <> DType0 Or Cmb_Filter3.Text <> String.Empty _
                    And Cmb_Filter3.Text <> DType0 Then FilArray(0).Caption = FilArray(0).Caption & AddLO
                ElseIf Cmb_Filter1.Text = "<>" Or Cmb_Filter1.Text = "Like" Or Cmb_Filter1.Text = "Not Like" Then
                    ' For comparison filters one character is cut off the fragment unless it is
                    ' "<> Null"; for example "Not Null" becomes "Not Nul" and "Null" becomes
                    ' "Nul".
                    If F_1 <> "<> Null" Then F_1 = Strings.Left(F_1, Len(F_1) - 1)
                    FilArray(0).Caption = FilArray(0).Caption & TermSQL & F_1 & "@V_1"
                    If Cmb_Filter2.Text <> String.Empty And Cmb_Filter2.Text <> DType0 Or Cmb_Filter3.Text <> String.Empty _
                    And Cmb_Filter3.Text <> DType0 Then FilArray(0).Caption = FilArray(0).Caption & AddLO
                End If

                If Cmb_Filter2.Text <> String.Empty And Cmb_Filter2.Text <> DType0 And Cmb_Filter2.Text <> "<>" _
                And Cmb_Filter2.Text <> "Like" And Cmb_Filter2.Text <> "Not Like" Then
                    FilArray(0).Caption = FilArray(0).Caption & StudySQL & F_2 & "@V_2"
                    If Cmb_Filter3.Text <> String.Empty And Cmb_Filter3.Text <> DType0 Then FilArray(0).Caption = FilArray(0).Caption & AddLO
                ElseIf Cmb_Filter2.Text = "<>" Or Cmb_Filter2.Text = "Like" Or Cmb_Filter2.Text = "Not Like" Then
                    If F_2 <> "<> Null" Then F_2 = Strings.Left(F_2, Len(F_2) - 1)
                    FilArray(0).Caption = FilArray(0).Caption & StudySQL & F_2 & "@V_2"
                    If Cmb_Filter3.Text <> String.Empty And Cmb_Filter3.Text <> DType0 Then FilArray(0).Caption = FilArray(0).Caption & AddLO
                End If

                If Cmb_Filter3.Text <> String.Empty And Cmb_Filter3.Text <> DType0 And Cmb_Filter3.Text <> "<>" _
                And Cmb_Filter3.Text <> "Like" And Cmb_Filter3.Text <> "Not Like" Then
                    FilArray(0).Caption = FilArray(0).Caption & SemSQL & F_3 & "@V_3"
                ElseIf Cmb_Filter3.Text = "<>" Or Cmb_Filter3.Text = "Like" Or Cmb_Filter3.Text = "Not Like" Then
                    If F_3 <> "<> Null" Then F_3 = Strings.Left(F_3, Len(F_3) - 1)
                    FilArray(0).Caption = FilArray(0).Caption & SemSQL & F_3 & "@V_3"
                End If

                FilArray(0).Caption = FilArray(0).Caption & SclB
            End If

            Main.UpdateProgressBar(70)
            ' The pair carries the query text as Caption and the target table name as Value.
            FilArray(0).Value = Tab_Name
            ' All three parameters are always passed, including those for filters absent from the
            ' query text; an unused one carries an empty string.
            ReportResult = Main.Fill_Dataset(FilArray, Nothing, {New SqlClient.SqlParameter("@V_1", V_1), New SqlClient.SqlParameter("@V_2", V_2), New SqlClient.SqlParameter("@V_3", V_3)})
            Main.UpdateProgressBar(100)
            ' The GPA pass works on the Faculty table whatever the base. For each row it calls
            ' Main.Calc_GPA with the DType12 value and Programme_ID, writes the result's fields
            ' into DType18, DType19 and DType20, and sets DType6 from the DType21 date.
            If CB_GP.Checked Then
                Dim GPARow As DataRow
                ' Renaming before the loop lets the row writes below address the column as DType6.
                ReportResult.Tables("Faculty").Columns(DType7).ColumnName = DType6
                Main.InitialiseProgressBar(ReportResult.Tables("Faculty").Rows.Count, 0, 1)
                Main.SetStatusMessage("Calculating GPA for " & ReportResult.Tables("Faculty").Rows.Count & " students.")
                For Each GPARow In ReportResult.Tables("Faculty").Rows
                    Dim GradeReturn As Main.GpaResult = Main.Calc_GPA(GPARow(DType12), GPARow("Programme_ID"))
                    GPARow(DType18) = GradeReturn.MarginLeft
                    GPARow(DType19) = GradeReturn.MarginTop
                    GPARow(DType20) = GradeReturn.PaperName
                    GPARow(DType6) = Main.GetDate(GPARow(DType21))
                    ' The progress text counts rows from 1, using the row's index in the table.
                    Main.SetStatusMessage(SGPMessage & ReportResult.Tables("Faculty").Rows.IndexOf(GPARow) + 1 & SepOfDates & ReportResult.Tables("Faculty").Rows.Count & " students.")
                    Main.UpdateProgressBar(0)
                    ' On a cancel request it cleans up and resets StopLoop so the next run does
                    ' not stop at once. It also clears ReportResult, so Preview then finds no
                    ' rows.
                    If Main.StopLoop = True Then
                        Main.ResetProgressBar()
                        Main.ClearStatusMessage()
                        ReportResult.Dispose()
                        Main.BusyState = False
                        Main.StopLoop = False
                        ReportResult.Clear()
                        Exit Sub
                    End If
                Next
            End If


            ' Target for the programme filter. Its DType7 column is renamed the way the GPA pass
            ' renames it, so ImportRow, which matches columns by name, carries that value across.
            Dim ResDS As New BackupDataSet(Main.GetFilePath)


            ResDS.Tables("Faculty").Columns(DType7).ColumnName = DType6
            Main.SetStatusMessage(CSRes)
            ' Only the first filter set to DType0 with a criterion is applied, because this is an
            ' ElseIf chain; the duplicate check in FilterOption_Change already stops two filters
            ' from both holding DType0. A row is kept when its DType20, written by the GPA pass,
            ' equals the criterion text.
            If Cmb_Filter1.Text = DType0 And Cmb_Filter1_Crit.Text <> String.Empty Then
                Dim TabRow As DataRow

                ' Progress is rescaled to one step per row.
                Main.InitialiseProgressBar(ReportResult.Tables("Faculty").Rows.Count, 0, 1)
                For Each TabRow In ReportResult.Tables("Faculty").Rows
                    If TabRow(DType20) = Cmb_Filter1_Crit.Text Then ResDS.Tables("Faculty").ImportRow(TabRow)
                    Main.UpdateProgressBar(0)
                    If Main.StopLoop = True Then
                        Main.ResetProgressBar()
                        Main.ClearStatusMessage()
                        ReportResult.Dispose()
                        Main.BusyState = False
                        Main.StopLoop = False
                        Exit Sub
                    End If
                Next
                ' The filtered copy replaces the full result.
                ReportResult = ResDS
            ElseIf Cmb_Filter2.Text = DType0 And Cmb_Filter2_Crit.Text <> String.Empty Then
                Dim TabRow As DataRow
                Main.InitialiseProgressBar(ReportResult.Tables("Faculty").Rows.Count, 0, 1)
                For Each TabRow In ReportResult.Tables("Faculty").Rows
                    If TabRow(DType20) = Cmb_Filter2_Crit.Text Then ResDS.Tables("Faculty").ImportRow(TabRow)
                    Main.UpdateProgressBar(0)
                    If Main.StopLoop = True Then
                        Main.ResetProgressBar()
                        Main.ClearStatusMessage()
                        ReportResult.Dispose()
                        Main.BusyState = False
                        Main.StopLoop = False
                        Exit Sub
                    End If
                Next
                ReportResult = ResDS
            ElseIf Cmb_Filter3.Text = DType0 And Cmb_Filter3_Crit.Text <> String.Empty Then
                Dim TabRow As DataRow
                Main.InitialiseProgressBar(ReportResult.Tables("Faculty").Rows.Count, 0, 1)
                For Each TabRow In ReportResult.Tables("Faculty").Rows
                    If TabRow(DType20) = Cmb_Filter3_Crit.Text Then ResDS.Tables("Faculty").ImportRow(TabRow)
                    Main.UpdateProgressBar(0)
                    If Main.StopLoop = True Then
                        Main.ResetProgressBar()
                        Main.ClearStatusMessage()
                        ReportResult.Dispose()
                        Main.BusyState = False
                        Main.StopLoop = False
                        Exit Sub
                    End If
                Next
                ReportResult = ResDS
            End If
            Main.SetStatusMessage(FBLRes)

            ' Drops columns from the Faculty and Modules tables whatever the base. Remove throws
            ' if a named column is absent, and the Finally block does not catch it.
            With ReportResult.Tables("Faculty").Columns
                .Remove("ID")
                .Remove("Remarks")
                .Remove(DType26)
                .Remove(DType27)
            End With
            With ReportResult.Tables("Modules").Columns
                .Remove("ID")
                .Remove(DType18)
            End With
            ' Only the base's table from the result set is shown.
            DG_Misc.DataSource = ReportResult.Tables(Tab_Name)
            Main.ClearStatusMessage()
            Main.ResetProgressBar()
            Main.Refresh()
            Main.BusyState = False
        Finally
            Main.ResetProgressBar()
            Main.BusyState = False
        End Try
    End Sub

    Private Sub Misc_Reports_Closing(ByVal Sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets Tab_Name and TempTab for the chosen base and enables the GPA box only for Faculty. It
    ''' then refills the three filter lists and reloads that base's table into ReportSession.
    ''' Faculty falls straight through to the first block and the others GoTo their label; each
    ''' earlier block ends in Exit Sub, so only one block runs.
    ''' </summary>
    Private Sub Cmb_Base_SelectedIndexChanged(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Base.SelectedIndexChanged
        If Cmb_Base.Text = "Faculty" Then
            Tab_Name = "Faculty"
            TempTab = "[Faculty]"
            CB_GP.Enabled = True
        ElseIf Cmb_Base.Text = "Students" Then
            ' The Students base loads into Temp_Report_1, the same name LinkTable returns in table
            ' mode.
            Tab_Name = "Temp_Report_1"
            TempTab = "[Students]"
            CB_GP.Enabled = False
            GoTo Students_Base
        ElseIf Cmb_Base.Text = "Module" Then
            Tab_Name = "Modules"
            TempTab = "[Modules]"
            CB_GP.Enabled = False
            GoTo Module_Base
        Else
            ' Anything else, including no selection, is treated as Student Summary.
            Tab_Name = "Student Summary"
            TempTab = "[Student_Summary]"
            CB_GP.Enabled = False
            GoTo Summary_Base
        End If

        ' This Faculty list is the only base list that ends with DType0, the choice that triggers
        ' the programme filter and the forced GPA pass.
        With Cmb_Filter1.Items
            .Clear()
            ' The leading empty item lets a filter be switched off.
            .Add(String.Empty)
            .Add(DType9)
            .Add(DType3)
            .Add(DType1)
            .Add(DType8)
            .Add(DType10)
            .Add(DType22)
            .Add(DType11)
            .Add(DType13)
            .Add(DType14)
            .Add(DType15)
            .Add(DType16)
            .Add(DType17)
            .Add(DType0)
        End With

        With Cmb_Filter2.Items
            .Clear()
            .Add(String.Empty)
            .Add(DType9)
            .Add(DType3)
            .Add(DType1)
            .Add(DType8)
            .Add(DType10)
            .Add(DType22)
            .Add(DType11)
            .Add(DType13)
            .Add(DType14)
            .Add(DType17)
            .Add(DType15)
            .Add(DType16)
            .Add(DType0)
        End With
        With Cmb_Filter3.Items
            .Clear()
            .Add(String.Empty)
            .Add(DType9)
            .Add(DType3)
            .Add(DType1)
            .Add(DType8)
            .Add(DType10)
            .Add(DType22)
            .Add(DType11)
            .Add(DType13)
            .Add(DType14)
            .Add(DType17)
            .Add(DType15)
            .Add(DType16)
            .Add(DType0)
        End With
        ' The table is cleared first so that reloading the same base does not append duplicate
        ' rows.
        ReportSession.Tables("Faculty").Clear()
        Main.SetStatusMessage(LFi)
        Ad2.Fill(ReportSession.Tables("Faculty"))
        Main.ClearStatusMessage()
        Exit Sub
Students_Base:
        With Cmb_Filter1.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Faculty Level")
            .Add("Faculty Role")
            .Add("Department")
            .Add("Status")
            .Add("Designation")
            .Add(DType17)
            .Add("Joining Date")
        End With

        With Cmb_Filter2.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Faculty Level")
            .Add("Faculty Role")
            .Add("Department")
            .Add("Status")
            .Add("Designation")
            .Add(DType17)
            .Add("Joining Date")
        End With
        With Cmb_Filter3.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Faculty Level")
            .Add("Faculty Role")
            .Add("Department")
            .Add("Status")
            .Add("Designation")
            .Add(DType17)
            .Add("Joining Date")
        End With
        ReportSession.Tables("Temp_Report_1").Clear()
        Main.SetStatusMessage(LFi)
        Ad5.Fill(ReportSession.Tables("Temp_Report_1"))
        Main.ClearStatusMessage()
        Exit Sub
Module_Base:
        With Cmb_Filter1.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Student No")
            .Add("Faculty Level")
            ' Here Like, <> and Not Like are filter names. LinkTable maps each to its own column,
            ' and Insert_Operation gives them the All/Any/Exact operators.
            .Add("Like")
            .Add("<>")
            .Add("Not Like")
            .Add("Semester")
            .Add("Level")
            .Add("Credit Hours")
            .Add("Faculty Name")
            .Add(DType17)
            .Add("Department")
            .Add("Year")
            .Add("Session")
        End With

        With Cmb_Filter2.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Student No")
            .Add("Faculty Level")
            .Add("Like")
            .Add("<>")
            .Add("Not Like")
            .Add("Semester")
            .Add("Level")
            .Add("Credit Hours")
            .Add("Faculty Name")
            .Add(DType17)
            .Add("Department")
            .Add("Year")
            .Add("Session")
        End With
        With Cmb_Filter3.Items
            .Clear()
            .Add(String.Empty)
            .Add("Name")
            .Add("Student No")
            .Add("Faculty Level")
            .Add("Like")
            .Add("<>")
            .Add("Not Like")
            .Add("Semester")
            .Add("Level")
            .Add("Credit Hours")
            .Add("Faculty Name")
            .Add(DType17)
            .Add("Department")
            .Add("Year")
            .Add("Session")
        End With
        Main.SetStatusMessage(LFi)
        ReportSession.Tables("Modules").Clear()
        Ad3.Fill(ReportSession.Tables("Modules"))
        Main.ClearStatusMessage()
        Exit Sub
Summary_Base:
        With Cmb_Filter1.Items
            .Clear()
            .Add(String.Empty)
            .Add("Avg Total")
            .Add(DType28)
            .Add("Total")
            .Add("ID")
        End With

        With Cmb_Filter2.Items
            .Clear()
            .Add(String.Empty)
            .Add("Avg Total")
            .Add(DType28)
            .Add("Total")
            .Add("ID")
        End With
        With Cmb_Filter3.Items
            .Clear()
            .Add(String.Empty)
            .Add("Avg Total")
            .Add(DType28)
            .Add("Total")
            .Add("ID")
        End With
        ReportSession.Tables("Student Summary").Clear()
        Main.SetStatusMessage(LFi)
        Ad4.Fill(ReportSession.Tables("Student Summary"))
        Main.ClearStatusMessage()
    End Sub
    Private Sub Btn_Generate_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Generate.Click
        Generate_Report()
    End Sub

    ''' <summary>
    ''' Runs when any filter combo changes. It reloads the programme list, recomputes all three
    ''' column names and rejects a duplicate choice for the changed filter. It then fills that
    ''' filter's criteria list with programme names for DType0, or else with every value of the
    ''' mapped column from the base table. Last, it switches each filter between search box and
    ''' criteria combo and refreshes the changed filter's operators.
    ''' </summary>
    Private Sub FilterOption_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Filter1.SelectedIndexChanged, Cmb_Filter2.SelectedIndexChanged, Cmb_Filter3.SelectedIndexChanged
        Dim LinkList As New List(Of String)
        Dim ProgChar As ComboBox = Sender
        Dim CurProg As SqlClient.SqlConnection = New SqlClient.SqlConnection(Main.ConnectionSource)
        Dim ProgAd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select * From [Graduation_programme]", CurProg)
        Dim ProgDS As BackupDataSet = New BackupDataSet(Main.GetFilePath)
        ' Graduation_programme is read on every change, even when the DType0 branch is not taken.
        ProgAd.Fill(ProgDS.Tables("Graduation_programme"))

        ' All three are refreshed, not only the changed one, so they always follow the current
        ' combo texts.
        TermSQL = LinkTable(Cmb_Filter1.Text, False)
        StudySQL = LinkTable(Cmb_Filter2.Text, False)
        SemSQL = LinkTable(Cmb_Filter3.Text, False)
        LinkList.Add(String.Empty)
        If ProgChar.Name = "Cmb_Filter1" Then
            ' A filter whose text equals another non-empty filter's text is rejected and blanked.
            ' The early Exit Sub skips the enable switch and the operator refresh below.
            If Cmb_Filter2.Text = ProgChar.Text And ProgChar.Text <> String.Empty Or Cmb_Filter3.Text = ProgChar.Text And ProgChar.Text <> String.Empty Then
                Dialogs.ShowMessageBox("Cannot have two filters with the same criteria. Please select a different criteria", 3, 0, False, DialogResult.OK)
                ProgChar.Text = String.Empty
                Exit Sub
            ElseIf ProgChar.Text = DType0 Then
                Dim ItemsRow As DataRow
                For Each ItemsRow In ProgDS.Tables("Graduation_programme").Rows
                    LinkList.Add(ItemsRow(DType29))
                Next
                Main.Fill_Combo(Cmb_Filter1_Crit, LinkList)
                CB_GP.Checked = True
                CB_GP.Enabled = False
            ElseIf TermSQL <> String.Empty Then
                ' Lists the column's values straight from the base table without DISTINCT, so
                ' repeated values appear repeatedly; TempTab must already be set by choosing a
                ' base.
                Dim CurAd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select " & TermSQL & " From " & TempTab, CurProg)
                Dim CurTab As DataTable = New DataTable
                CurAd.Fill(CurTab)
                Cmb_Filter1_Crit.DataSource = CurTab
                Cmb_Filter1_Crit.DisplayMember = TermSQL
                ' After a non-programme choice the GPA box is unlocked again, but only for
                ' Faculty.
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            Else
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            End If
        End If
        ' Reset so the next section starts from a list holding just the empty entry.
        LinkList.Clear()
        LinkList.Add(String.Empty)
        If ProgChar.Name = "Cmb_Filter2" Then
            If Cmb_Filter1.Text = ProgChar.Text And ProgChar.Text <> String.Empty Or Cmb_Filter3.Text = ProgChar.Text And ProgChar.Text <> String.Empty Then
                Dialogs.ShowMessageBox("Cannot have two filters with the same criteria. Please select a different criteria", 3, 0, False, DialogResult.OK)
                ProgChar.Text = String.Empty
                Exit Sub
            ElseIf ProgChar.Text = DType0 Then
                Dim ItemsRow As DataRow
                For Each ItemsRow In ProgDS.Tables("Graduation_programme").Rows
                    LinkList.Add(ItemsRow(DType29))
                Next
                Main.Fill_Combo(Cmb_Filter2_Crit, LinkList)
                CB_GP.Checked = True
                CB_GP.Enabled = False
            ElseIf StudySQL <> String.Empty Then
                Dim CurAd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select " & StudySQL & " From " & TempTab, CurProg)
                Dim CurTab As DataTable = New DataTable
                CurAd.Fill(CurTab)
                Cmb_Filter2_Crit.DataSource = CurTab
                Cmb_Filter2_Crit.DisplayMember = StudySQL
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            Else
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            End If
        End If
        LinkList.Clear()
        LinkList.Add(String.Empty)
        If ProgChar.Name = "Cmb_Filter3" Then
            If Cmb_Filter1.Text = ProgChar.Text And ProgChar.Text <> String.Empty Or Cmb_Filter2.Text = ProgChar.Text And ProgChar.Text <> String.Empty Then
                Dialogs.ShowMessageBox("Cannot have two filters with the same criteria. Please select a different criteria", 3, 0, False, DialogResult.OK)
                ProgChar.Text = String.Empty
                Exit Sub
            ElseIf ProgChar.Text = DType0 Then
                Dim ItemsRow As DataRow
                For Each ItemsRow In ProgDS.Tables("Graduation_programme").Rows
                    LinkList.Add(ItemsRow(DType29))
                Next
                Main.Fill_Combo(Cmb_Filter3_Crit, LinkList)
                CB_GP.Checked = True
                CB_GP.Enabled = False
            ElseIf SemSQL <> String.Empty Then
                Dim CurAd As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter("Select " & SemSQL & " From " & TempTab, CurProg)
                Dim CurTab As DataTable = New DataTable
                CurAd.Fill(CurTab)
                Cmb_Filter3_Crit.DataSource = CurTab
                Cmb_Filter3_Crit.DisplayMember = SemSQL
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            Else
                If Cmb_Base.Text = "Faculty" Then
                    CB_GP.Enabled = True
                Else
                    CB_GP.Enabled = False
                End If
            End If
        End If
        ' Same free-text list as in Generate_Report: these filters are typed into the search box
        ' and the rest are picked from the criteria combo.
        If Cmb_Filter1.Text = DType9 Or Cmb_Filter1.Text = DType1 Or Cmb_Filter1.Text = DType3 Or Cmb_Filter1.Text = DType8 _
        Or Cmb_Filter1.Text = "ID" Or Cmb_Filter1.Text = DType22 Or Cmb_Filter1.Text = "Like" _
        Or Cmb_Filter1.Text = "<>" Or Cmb_Filter1.Text = "Not Like" Then
            Cmb_Filter1_Crit.Enabled = False
            Txt_Filter1_Search.Enabled = True
        Else
            Cmb_Filter1_Crit.Enabled = True
            Txt_Filter1_Search.Enabled = False
        End If
        If Cmb_Filter2.Text = DType9 Or Cmb_Filter2.Text = DType1 Or Cmb_Filter2.Text = DType3 Or Cmb_Filter2.Text = DType8 _
        Or Cmb_Filter2.Text = "ID" Or Cmb_Filter2.Text = DType22 Or Cmb_Filter2.Text = "Like" _
        Or Cmb_Filter2.Text = "<>" Or Cmb_Filter2.Text = "Not Like" Then
            Cmb_Filter2_Crit.Enabled = False
            Txt_Filter2_Search.Enabled = True
        Else
            Cmb_Filter2_Crit.Enabled = True
            Txt_Filter2_Search.Enabled = False
        End If
        If Cmb_Filter3.Text = DType9 Or Cmb_Filter3.Text = DType1 Or Cmb_Filter3.Text = DType3 Or Cmb_Filter3.Text = DType8 _
         Or Cmb_Filter3.Text = "ID" Or Cmb_Filter3.Text = DType22 Or Cmb_Filter3.Text = "Like" _
         Or Cmb_Filter3.Text = "<>" Or Cmb_Filter3.Text = "Not Like" Then
            Cmb_Filter3_Crit.Enabled = False
            Txt_Filter3_Search.Enabled = True
        Else
            Cmb_Filter3_Crit.Enabled = True
            Txt_Filter3_Search.Enabled = False
        End If
        ' Sender is the changed combo, so only its operator list is rebuilt.
        Insert_Operation(Sender)
    End Sub
    ''' <summary>
    ''' Translates a display name to a column name, or with TableMode to a DataSet table name
    ''' matching those Cmb_Base sets. Empty input gives empty output, which callers treat as no
    ''' filter. Branches are tested in order and the first match wins. A name that matches none is
    ''' returned unchanged, while for example "Joining Date" becomes "Join_Date".
    ''' </summary>
    Public Function LinkTable(ByVal DispName As String, Optional ByVal TableMode As Boolean = False) As String
        If DispName = String.Empty Then
            LinkTable = String.Empty
        Else
            LinkTable = String.Empty
            ' In table mode any name other than the first three maps to "Student Summary".
            If TableMode Then
                If DispName = "Faculty" Then
                    LinkTable = "Faculty"
                ElseIf DispName = "Module" Then
                    LinkTable = "Modules"
                ElseIf DispName = "Students" Then
                    LinkTable = "Temp_Report_1"
                Else
                    LinkTable = "Student Summary"
                End If
            Else
                If DispName = "Name" Then
                    LinkTable = "Full_Name"
                ElseIf DispName = "Like" Then
                    LinkTable = DType23
                ElseIf DispName = "Status" Then
                    LinkTable = "Faculty_Status"
                ElseIf DispName = "Designation" Then
                    LinkTable = "Designation_Name"
                ElseIf DispName = "Joining Date" Then
                    LinkTable = "Join_Date"
                ElseIf DispName = "Student No" Then
                    LinkTable = DType12
                ElseIf DispName = "<>" Then
                    LinkTable = DType31
                ElseIf DispName = "<>" Then
                    LinkTable = DType31
                ElseIf DispName = "Not Like" Then
                    LinkTable = DType32
                ElseIf DispName = "Level" Then
                    LinkTable = "Module_Level"
                ElseIf DispName = "Faculty Name" Then
                    LinkTable = "Faculty_Name"
                ElseIf DispName = DType9 Then
                    LinkTable = DType30
                ElseIf DispName = DType3 Then
                    LinkTable = DType33
                ElseIf DispName = DType1 Then
                    LinkTable = DType21
                ElseIf DispName = DType22 Then
                    LinkTable = DType7
                ElseIf DispName = DType11 Then
                    LinkTable = "Level_Name"
                ElseIf DispName = DType13 Then
                    LinkTable = "Role_Name"
                ElseIf DispName = DType14 Then
                    LinkTable = "Programme_ID"
                ElseIf DispName = "Avg Total" Then
                    LinkTable = "Avg_Total"
                ElseIf DispName = DType15 Then
                    LinkTable = "Total_Marks"
                ElseIf DispName = "Faculty Name" Then
                    LinkTable = "Faculty_Name"
                ElseIf DispName = "Year" Then
                    LinkTable = "Academic_Year"
                ElseIf DispName = "Session" Then
                    LinkTable = "Session_Name"
                Else
                    LinkTable = DispName
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens the preview only when some table in ReportResult has rows, not necessarily the base
    ''' table, and passes the whole dataset plus Tab_Name. Errors from the preview are swallowed,
    ''' and BusyState is cleared on both paths.
    ''' </summary>
    Private Sub Btn_Preview_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Preview.Click
        If Main.CheckState() Then Exit Sub
        Main.BusyState = True
        Dim FiltApp As Boolean
        For Each Filt As DataTable In ReportResult.Tables
            ' The GoTo skips the no-results message once any table with rows is found.
            If Filt.Rows.Count > 0 Then GoTo LoadFil_1
        Next
        Dialogs.ShowMessageBox(NoRes, 3, 0, False, DialogResult.OK)
        Main.BusyState = False
        Exit Sub
LoadFil_1:
        Try
            Main.SetStatusMessage(CPV)
            Misc_Report_Preview.Info = ReportResult
            Misc_Report_Preview.Table = Tab_Name
            Misc_Report_Preview.ShowDialog()
        Catch

        End Try
        Main.BusyState = False
    End Sub

    ''' <summary>
    ''' Shows the current cell's full text in a read-only, fixed-size modal window.
    ''' </summary>
    Private Sub DG_Misc_CellContentDoubleClick(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Misc.CellContentDoubleClick
        Dim TempForm As Form = New System.Windows.Forms.Form
        Dim TempTextBox As TextBox = New TextBox

        With TempTextBox
            .Dock = DockStyle.Fill
            .Multiline = True
            ' Convert.ToString turns Nothing or DBNull into an empty string, so a blank cell opens
            ' an empty box instead of failing.
            .Text = Convert.ToString(DG_Misc.CurrentCell.Value)
            .Enabled = False
        End With

        With TempForm
            .Controls.Add(TempTextBox)
            .MinimizeBox = False
            .MaximizeBox = False
            .Text = "Entry"
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        End With
        TempForm.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        TempForm.Dispose()
    End Sub
End Class
