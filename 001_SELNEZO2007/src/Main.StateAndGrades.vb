' Partial code for the main form that holds its shared run state, drives its progress bar, and
' works out grades and GPAs from SQL Server tables. CheckState reads the BusyState flag that other
' code sets. The progress bar is meant to be used in order: InitialiseProgressBar, then
' UpdateProgressBar calls, then ResetProgressBar. GetChildUnits loads the whole units table and
' copies one unit and the rows that name it as parent into a fresh table. Calc_GPA calls
' Calc_Grade once for each credit row, combines the weights into overall and final-year averages,
' and then looks up a GPA band for the overall figure.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports System.Security.AccessControl
Imports System.Data.OleDb


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these menu items' events.
    ''' </summary>
    Friend WithEvents GpaClassMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStudentMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateSubjectsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateTermsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateSchoolUnitsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUnitTypeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateLevelsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateGradesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateStudentSubjectsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndSessionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForceGraduationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordScoreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateUserMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupRestoreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Returns True while BusyState is set, after showing an error built from message 720, a line
    ''' break and message 821, so a caller can stop before starting more work; otherwise returns
    ''' False and shows nothing.
    ''' </summary>
    Public Function CheckState() As Boolean
        If Me.BusyState = True Then
            'Format error message
            Dim errormsg As String = GetXMLValue(720)
            errormsg = errormsg + Environment.NewLine + GetXMLValue(821)
            'display error with a given header
            Dialogs.DisplayError(errormsg, 2, 0, False, DialogResult.OK)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A value of 0, which is also the default, advances the bar by its Step; any other value sets
    ''' the position directly. A value outside Minimum to Maximum throws, the empty Catch absorbs
    ''' it, and the bar stays where it was.
    ''' </summary>
    Public Sub UpdateProgressBar(Optional ByVal value As Integer = 0)
        Try
            If value = 0 Then
                Me.ProgressBar.PerformStep()
            Else
                Me.ProgressBar.Value = value
            End If
            ' Repaints the form and runs queued window messages so the bar visibly moves while a
            ' long loop holds the UI thread.
            Me.Refresh()
            My.Application.DoEvents()
        Catch e As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Value is zeroed before the range and step change, and the bar is made visible; any exception
    ''' from these settings is swallowed, so a bad range leaves the bar partly set.
    ''' </summary>
    Public Sub InitialiseProgressBar(ByVal Max As Integer, _
            ByVal Min As Integer, _
            ByVal StepVal As Integer)
        Try
            With Me.ProgressBar
                .Value = 0
                .Maximum = Max
                .Minimum = Min
                .Step = StepVal
                .Visible = True
            End With
        Catch e As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Relies on Visual Basic's implicit Date to String conversion, so the text follows the current
    ''' culture's date format.
    ''' </summary>
    Public Function GetDate(ByVal mydate As DateTime) As String
        Dim myDate_STR As String = ""
        myDate_STR = mydate
        Return myDate_STR
    End Function
    ''' <summary>
    ''' Hides the bar and empties it, undoing the visibility set by InitialiseProgressBar.
    ''' </summary>
    Public Sub ResetProgressBar()
        Me.ProgressBar.Value = 0
        Me.ProgressBar.Visible = False
    End Sub

    Public Property Report() As ReportDocument
        Get
            Return _reportDocument
        End Get
        Set(ByVal value As ReportDocument)
            _reportDocument = value
        End Set
    End Property

    Public Property StopLoop() As Boolean
        Get
            Return _isReady
        End Get
        Set(ByVal value As Boolean)
            _isReady = value
        End Set
    End Property
    Public Property BusyState() As Boolean
        Get
            Return _isBusy
        End Get
        Set(ByVal value As Boolean)
            _isBusy = value
        End Set
    End Property
    Public ReadOnly Property GetDirectory()
        Get
            ' Drops the last four characters: "C:\Data\selnezo.mdf" gives "C:\Data\selnezo". A path that
            ' is null or shorter than four characters makes Left throw.
            Return Microsoft.VisualBasic.Left(_databasePath, Len(_databasePath) - 4)
        End Get
    End Property

    Public Property IsGraduating() As Boolean
        Get
            Return _graduating
        End Get
        Set(ByVal value As Boolean)
            _graduating = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the starting unit plus the units whose Parent_ID equals its name. It returns Nothing
    ''' when UnitID matches neither a Unit_Name nor a Unit_ID.
    ''' </summary>
    Public Function GetChildUnits(ByVal UnitID As String) As DataTable
        Dim My_Adapter_2 As SqlDataAdapter
        Dim intdatarowcount As Integer = 0
        Dim MyConnectionString As String = ConnectionSource
        Dim MyConnection As New SqlConnection(MyConnectionString)
        My_Adapter_2 = New SqlDataAdapter("SELECT * FROM Stbl_Units", MyConnection)
        ' HelpdB2 holds every unit row from the database, while TempDS starts empty and collects
        ' the result, so the duplicate check can search only what has been gathered.
        Dim HelpdB2 As BackupDataSet = New BackupDataSet(GetFilePath)
        Dim TempDS As BackupDataSet = New BackupDataSet(GetFilePath)
        Dim MyTempTable As DataTable = TempDS.Tables("Stbl_Units")
        Dim SearchResult As Integer = 0
        My_Adapter_2.Fill(HelpdB2.Tables("Stbl_Units"))
        Try
            ' The Ticks of the search result is used as a row index. When it points at no row,
            ' ImportRow throws and the code falls through to treating UnitID as a Unit_ID.
            SearchResult = HelpdB2.Search("Stbl_Units", "Unit_Name", "Unit_Name", UnitID).Ticks
            MyTempTable.ImportRow(HelpdB2.Tables("Stbl_Units").Rows(SearchResult))
        Catch exx As Exception
            Try
                SearchResult = HelpdB2.Search("Stbl_Units", "Unit_ID", "Unit_ID", UnitID).Ticks
                ' Swaps the ID for the unit's name, because the loop below matches Parent_ID
                ' against names.
                UnitID = HelpdB2.Search("Stbl_Units", "Unit_ID", "Unit_Name", UnitID).Label
                MyTempTable.ImportRow(HelpdB2.Tables("Stbl_Units").Rows(SearchResult))
            Catch ex As Exception
                GetChildUnits = Nothing
                Exit Function
            End Try
        End Try
' Each pass rescans every unit and records the row count first, so it can tell whether that pass
' added anything.
LoopAgain:
        intdatarowcount = MyTempTable.Rows.Count
        For Each dr As DataRow In HelpdB2.Tables("Stbl_Units").Rows
            Try
                ' A row is imported only when TempDS's search for its name gives Ticks of -1. Any
                ' row whose test throws, such as one with a null Parent_ID, is skipped by the
                ' empty Catch.
                If dr("Parent_ID") = UnitID And TempDS.Search("Stbl_Units", "Unit_Name", "Unit_Name", dr("Unit_Name")).Ticks = -1 Then
                    MyTempTable.ImportRow(dr)
                End If
            Catch ex As Exception
            End Try
        Next
        ' Passes repeat until one adds no rows. UnitID stays fixed across passes, so every pass
        ' tests against the same parent name.
        If intdatarowcount <> MyTempTable.Rows.Count Then
            GoTo LoopAgain
        End If
        Return MyTempTable
    End Function
    Public Property GetChildBind() As BindingSource
        Get
            Return _bindingSource
        End Get
        Set(ByVal value As BindingSource)
            _bindingSource = value
        End Set
    End Property
    Public Property TempDataset() As BackupDataSet
        Get
            Return _store
        End Get
        Set(ByVal value As BackupDataSet)
            _store = value
        End Set
    End Property
    Public Property GetChildDataSet() As DataSet
        Get
            Return _childDataSet
        End Get
        Set(ByVal value As DataSet)
            _childDataSet = value
        End Set
    End Property
    Public Property GetChildAdapter() As SqlDataAdapter
        Get
            Return _childAdapter
        End Get
        Set(ByVal value As SqlDataAdapter)
            _childAdapter = value
        End Set
    End Property
    Public Function GetFilename(ByVal MyPath As Object) As String
        Dim Temp_File As String = String.Empty
        Dim MyString As String = MyPath
        Dim MyInteger As Integer = 0
        For MyCounter As Integer = 1 To Len(MyString)
            ' Scans leftwards for a backslash, starting just before the last four characters;
            ' "C:\Data\selnezo.mdf" gives "selnezo". A path with no backslash there makes Mid start below
            ' 1, which throws.
            If Mid(MyString, Len(MyString) - 4 - MyCounter, 1) = "\" Then
                ' The backslash sits at 15 - MyCounter in the example, so the name starts one
                ' position later and its MyCounter characters end just before the four-character
                ' extension.
                Temp_File = Mid(MyString, Len(MyString) - 3 - MyCounter, MyCounter)
                Exit For
            End If
        Next
        Return Temp_File
    End Function
    ''' <summary>
    ''' Brute-force substring test: compares MySearchString with the same-length slice at every
    ''' 1-based start. For "abcde" and "cd" it matches at start 3. A slice that runs past the end
    ''' comes back shorter and cannot match.
    ''' </summary>
    Public Function SearchString(ByVal MyString As String, ByVal MySearchString As String) As Boolean
        Dim MyStartPosition As Long = 0
        Dim MyStringLenght As Long = 0
        Dim MyArgLenght As Long = 0
        MyStartPosition = 1
        MyArgLenght = Len(MySearchString)
        MyStringLenght = Len(MyString)
        ' An empty or Nothing MyString gives length 0, so the loop never runs and the result is
        ' False. An empty search text against non-empty MyString matches at start 1.
        While MyStartPosition < MyStringLenght Or MyStartPosition = MyStringLenght
            If MySearchString = Mid(MyString, MyStartPosition, MyArgLenght) Then
                Return True
            End If
            MyStartPosition += 1
        End While
        Return False
    End Function

    ''' <summary>
    ''' Returns the text before the first "$", or an empty string when there is no "$" or MyString
    ''' is Nothing.
    ''' </summary>
    Public Function SearchStringValue(ByVal MyString As String) As String
        Dim MyStartPosition As Long = 0
        Dim MyStringLenght As Long = 0
        Dim MyArgLenght As Long = 0
        Dim MyString_Value As String
        MyStartPosition = 1
        Try
            MyStringLenght = MyString.IndexOf("$")
            ' IndexOf is zero-based, so its result is the count of characters before "$": "12.5$x"
            ' gives 4 and Mid returns "12.5". With no "$", IndexOf gives -1, Mid throws on the
            ' negative length, and the Catch returns empty.
            MyString_Value = Mid(MyString, 1, MyStringLenght)
        Catch ex As Exception
            MyString_Value = String.Empty
        End Try
        Return MyString_Value
    End Function
    ''' <summary>
    ''' Finds an active grade band whose Grade_Lowest to Grade_Highest range contains the score. A
    ''' band from 70 to 79 with title "B" and weight 3 turns 75 into Code "B" and Rate 3.
    ''' </summary>
    Public Function Calc_Grade(ByVal FinalScore As Integer) As GradeResult
        'Function will take in a final student score and will convert score to
        'grade and grade weight
        Dim MyConnectionString As String = ConnectionSource
        Dim MyConnection As New SqlConnection(MyConnectionString)
        Dim MyHelpAdapter As SqlDataAdapter
        Dim MyHelpSelnezoDb As BackupDataSet
        Dim MyGrade As GradeResult
        Dim Recordcount As Integer = 0
        Dim MySQLStatement As String() = New String(8) {}
        ' The score is an Integer, so only its digits are put into the SQL text.
        MySQLStatement(0) = "SELECT * FROM Stbl_Grades WHERE Grade_Lowest <= "
        MySQLStatement(1) = FinalScore.ToString
        MySQLStatement(2) = " AND Grade_Highest >= "
        MySQLStatement(3) = FinalScore.ToString
        MySQLStatement(4) = " And Grade_Lowest <= "
        MySQLStatement(5) = FinalScore.ToString
        MySQLStatement(6) = " And Grade_Highest >= "
        MySQLStatement(7) = FinalScore.ToString
        MySQLStatement(8) = " AND IsActive=true"
        MyHelpAdapter = New SqlDataAdapter(String.Concat(MySQLStatement), MyConnection)
        MyHelpSelnezoDb = New BackupDataSet(GetFilePath)
        'populate adapter
        MyHelpAdapter.Fill(MyHelpSelnezoDb.Tables("Stbl_Grades"))
        Recordcount = MyHelpSelnezoDb.Tables("Stbl_Grades").Rows.Count
        If Recordcount > 0 Then
            'a grade was found, then return grade
            MyGrade.Code = MyHelpSelnezoDb.Tables("Stbl_Grades").Rows(0).Item("Grade_Title")
            MyGrade.Rate = MyHelpSelnezoDb.Tables("Stbl_Grades").Rows(0).Item("Grade_Weight")
            Return MyGrade
        Else
            'grade was not found use default
            MyGrade.Code = "No Record"
            MyGrade.Rate = 0
            Return MyGrade
        End If

    End Function
    ''' <summary>
    ''' ErrorVal is True after any WriteXml failure and False after success; the exception itself is
    ''' not passed on.
    ''' </summary>
    Public Sub WriteXML_Data(ByVal MyDataset As BackupDataSet, ByVal Path As String, ByRef ErrorVal As Boolean)
        Try
            MyDataset.WriteXml(Path)
            ErrorVal = False
        Catch ex As Exception
            ErrorVal = True
        End Try
    End Sub

    ''' <summary>
    ''' Produces a credit-weighted average of grade rates, an average limited to credits at
    ''' Student_Year, and the GPA band title for the overall average.
    ''' </summary>
    Public Function Calc_GPA(ByVal Student_ID As String, ByVal Student_Year As String) As GpaResult
        'Class will return student final GPA once the student final Year and Student ID
        'have been provided.
        Dim MyConnectionString As String = ConnectionSource
        Dim MyConnection As New SqlConnection(MyConnectionString)
        Dim MyHelpAdapter As SqlDataAdapter
        Dim MyHelpSRMdb As BackupDataSet
        Dim MyHelpAdapter_Final As SqlDataAdapter
        Dim Record_Count As Integer = 0
        Dim MyFinalGrade As GpaResult
        Dim MyCALC_GPA As Single
        Dim Row_Index As Integer
        Dim FinalYearGPA As Single
        Dim TotalWeight_Sum As Single
        Dim TotalWeight_Product As Single
        Dim FinalScore As Single
        Dim Grade_Weight As Single
        Dim Credit_Weight As Single
        Dim FinalYearSubjectCount As Integer
        Dim FinalYearTotal As Single
        Dim Final_Grade As String
        Dim My_Credits As CreditSummary
        ' The subject rows land in Stbl_Subjects for the weight lookup below, and the student's
        ' completed credits land in Stbl_CreditsDone; both queries take Student_ID as the
        ' @StudentID parameter.
        MyHelpAdapter = New SqlDataAdapter(SQL_GPA.Calcul_Grade(Student_ID), MyConnection)
        MyHelpAdapter.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
        MyHelpAdapter_Final = New SqlDataAdapter("SELECT * FROM Stbl_CreditsDone WHERE StudentID=@StudentID", MyConnection)
        MyHelpAdapter_Final.SelectCommand.Parameters.AddWithValue("@StudentID", Student_ID)
        MyHelpSRMdb = New BackupDataSet(GetFilePath)
        MyHelpAdapter.Fill(MyHelpSRMdb.Tables("Stbl_Subjects"))
        MyHelpAdapter_Final.Fill(MyHelpSRMdb.Tables("Stbl_CreditsDone"))
        Final_Grade = "No Record"
        For Row_Index = 0 To MyHelpSRMdb.Tables("Stbl_CreditsDone").Rows.Count - 1
            Try
                ' Each row with a non-empty Subject_Title adds rate times credit weight to the
                ' product total and its credit weight to the weight total. If reading the score or
                ' either weight throws, the row is skipped before any total changes.
                If MyHelpSRMdb.Tables("Stbl_CreditsDone").Rows(Row_Index)("Subject_Title") <> String.Empty Then
                    FinalScore = MyHelpSRMdb.Tables("Stbl_CreditsDone").Rows(Row_Index)("Scores")
                    ' CInt rounds to the nearest even integer on halves, so a score of 74.5 is
                    ' graded as 74 and 75.5 as 76.
                    Grade_Weight = Calc_Grade(CInt(FinalScore)).Rate
                    Credit_Weight = MyHelpSRMdb.Search("Stbl_Subjects", "Subject_ID", "Grade_Weight", MyHelpSRMdb.Tables("Stbl_CreditsDone").Rows(Row_Index)("Subject_ID")).Label
                    TotalWeight_Product += Grade_Weight * Credit_Weight
                    TotalWeight_Sum += Credit_Weight
                    ' This test runs after the overall totals are updated, so a row whose
                    ' Grade_Level comparison throws still counts overall but not for the final
                    ' year.
                    If MyHelpSRMdb.Tables("Stbl_CreditsDone").Rows(Row_Index)("Grade_Level") = Student_Year Then
                        FinalYearTotal += Grade_Weight * Credit_Weight
                        ' The count is an Integer, so each addition is rounded back to a whole
                        ' number; 0 plus a weight of 2.5 stores 2.
                        FinalYearSubjectCount += Credit_Weight
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
        ' Used is added to the weights and Earned to the products as-is, so Earned enters the
        ' average as points already multiplied by weight.
        My_Credits = GetCredits(Student_ID)
        TotalWeight_Sum += My_Credits.Used
        TotalWeight_Product += My_Credits.Earned
        ' With weights 3 and 2 and rates 4 and 3, the product total is 18 and the weight total 5,
        ' giving 3.6. With no weight, the GPA stays 0 instead of dividing by zero.
        If TotalWeight_Sum > 0 Then
            MyCALC_GPA = TotalWeight_Product / TotalWeight_Sum
        End If
        If FinalYearSubjectCount > 0 Then
            FinalYearGPA = FinalYearTotal / FinalYearSubjectCount
        End If
        MyCALC_GPA = Math.Round(MyCALC_GPA, 2)
        FinalYearGPA = Math.Round(FinalYearGPA, 2)
        Dim MyHelpAdapter_3 As SqlDataAdapter
        Dim MyGPA As String = "SELECT * FROM Stbl_GPA WHERE GPA_LOWEST <= "
        Dim MyGPA_Highest As String = " AND GPA_HIGHEST>= "
        Dim MyGPA_5 As String = " AND GPA_LOWEST <="
        Dim MyGPA_6 As String = " AND GPA_HIGHEST >= "
        Dim MyGPA_4 As String = " AND IsActive=true"
        ' The invariant culture keeps the decimal point as "." in the SQL text, so 3.6 is never
        ' written as "3,6" under a comma-decimal locale.
        Dim MySQLStatement As String = MyGPA & MyCALC_GPA.ToString(System.Globalization.CultureInfo.InvariantCulture) & MyGPA_Highest & MyCALC_GPA.ToString(System.Globalization.CultureInfo.InvariantCulture) & MyGPA_5 & MyCALC_GPA.ToString(System.Globalization.CultureInfo.InvariantCulture) & MyGPA_6 & MyCALC_GPA.ToString(System.Globalization.CultureInfo.InvariantCulture) & MyGPA_4
        MyHelpAdapter_3 = New SqlDataAdapter(MySQLStatement, MyConnection)
        MyHelpAdapter_3.Fill(MyHelpSRMdb.Tables("Stbl_GPA"))
        Record_Count = MyHelpSRMdb.Tables("Stbl_GPA").Rows.Count
        If Record_Count > 0 Then
            Final_Grade = MyHelpSRMdb.Tables("Stbl_GPA").Rows(0).Item("GPA_GRADE")
        Else
            Final_Grade = "No Record"
        End If
        ' The result fields carry the final-year GPA in MarginLeft, the overall GPA in MarginTop
        ' and the band title, or "No Record", in PaperName.
        MyFinalGrade.MarginLeft = FinalYearGPA
        MyFinalGrade.MarginTop = MyCALC_GPA
        MyFinalGrade.PaperName = Final_Grade
        Return MyFinalGrade
    End Function
End Class
