' Reads one student's credit totals from a SQL view into a typed result, and opens an online
' notice page from a link handler. The structures declared in Main are plain value containers that
' methods on the form fill and pass around. GetCredits creates its own connection and a
' schema-loaded dataset for each call, so no connection state is shared between calls.
Imports System.Data.SqlClient
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports System.Data.OleDb

Partial Public Class Main
   Inherits System.Windows.Forms.Form

   Public Structure StatusFlags
      Public IsActive As Boolean
      Public Level As Integer
   End Structure
   Public Structure LookupResult
      Public Ticks As Long
      Public Label As String
   End Structure
   Public Structure GradeResult
      Public Code As String
      Public Rate As Single
   End Structure
   Public Structure UserPermissions
      Public UserName As String
      Public FullName As String
      Public CanPrint As Boolean
      Public CanView As Boolean
      Public CanSave As Boolean
      Public CanExport As Boolean
      Public CanEmail As Boolean
      Public CanSchedule As Boolean
      Public CanFilter As Boolean
      Public CanGroup As Boolean
      Public CanSort As Boolean
      Public CanZoom As Boolean
      Public CanRefresh As Boolean
      Public CanEdit As Boolean
      Public Notes As String
   End Structure
   Public Structure GpaResult
      Public MarginLeft As Single
      Public MarginTop As Single
      Public PaperName As String
   End Structure
   Public Structure LabelPair
      Public Caption As String
      Public Value As String
   End Structure
   Public Structure OptionalText
      Public IsRequired As Boolean
      Public Text As String
   End Structure
   Public Structure CreditSummary
      Public Earned As Integer
      Public Used As Integer
   End Structure

   Public Function GetCredits(ByVal StudentID As String) As CreditSummary
      Dim cn As New SqlConnection(ConnectionSource)
      Dim da As New SqlDataAdapter("SELECT CreditsApplied, TotalCredits FROM vw_CreditsApplied WHERE StudentID = @StudentID", cn)
      ' A Nothing student ID is sent as an empty string, so the query still runs and simply
      ' matches no rows.
      da.SelectCommand.Parameters.AddWithValue("@StudentID", If(StudentID, String.Empty))
      Dim ds As New SchemaLoadedDataSet(GetFilePath)
      ' Fill opens and closes the still-closed connection itself. Only the row reading below is
      ' inside the Try, so an error raised by Fill reaches the caller.
      da.Fill(ds.Tables("StudentCredits"))
      Try
         ' Only the first row is read. For example, CreditsApplied 12 and TotalCredits 30 give
         ' Earned 12 and Used 30.
         If ds.Tables("StudentCredits").Rows.Count > 0 Then
            GetCredits.Earned = CInt(ds.Tables("StudentCredits").Rows(0)("CreditsApplied"))
            GetCredits.Used = CInt(ds.Tables("StudentCredits").Rows(0)("TotalCredits"))
         Else
            GetCredits.Earned = 0
            GetCredits.Used = 0
         End If
      Catch ex As Exception
         ' A DBNull or non-numeric column makes CInt throw, and both totals then fall back to 0.
         GetCredits.Earned = 0
         GetCredits.Used = 0
      End Try
   End Function

   Private Sub OnHelpLinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
      Try
         ' The address is passed to the shell, which opens it with the default browser.
         Process.Start("https://www.vendor.example/news/notice-important-security-update")
      Catch ex As Exception
         MessageDialogs.ShowMsgBox("Unable to open the notice page.", 2, 0, False, DialogResult.OK)
      End Try
   End Sub

End Class
