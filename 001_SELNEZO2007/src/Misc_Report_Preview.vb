' Shows one Crystal report in the CRMisc viewer. The caller sets Info and Table before the form
' loads. On Load, the form reads the user's permissions from GetCreditClassReport to show or hide
' the print and export buttons. It then uses Table to pick one of four report classes, binds it to
' the dataset and disposes the unused reports. Whenever this form gains or loses focus, it passes
' its current report source back to GetCreditClassReport.Report.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Public Class Misc_Report_Preview

   Private myInfo As SchemaLoadedDataSet
   Private myTable As String
   Private Permissions As Main.UserPermissions

   Public Property Info() As SchemaLoadedDataSet
      Get
         Return myInfo
      End Get
      Set(ByVal Value As SchemaLoadedDataSet)
         myInfo = Value
      End Set
   End Property
   Public Property Table() As String
      Get
         Return myTable
      End Get
      Set(ByVal Value As String)
         myTable = Value
      End Set
   End Property


   Private Sub Misc_Report_Preview_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
      ' This runs on both activation and deactivation, so GetCreditClassReport always holds
      ' whichever report this viewer is showing.
      My.Forms.GetCreditClassReport.Report = Me.CRMisc.ReportSource
   End Sub

   Private Sub Misc_Report_Preview_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
      My.Forms.GetCreditClassReport.Report = Me.CRMisc.ReportSource
   End Sub

   Private Sub Misc_Report_Preview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim getClass As New SevenSectionReport
      Dim getCredit As New FiveSectionReport
      Dim getCreditFeeDetail As New SectionedReport3
      Dim StudentWithdrawAssignments As New SectionedReport
      ' The status message on GetCreditClassReport is cleared before the report is built.
      My.Forms.GetCreditClassReport.ClearStatusMessage()
      ' The permissions are copied into this form's own structure, so later changes on the other
      ' form don't reach this one.
      Permissions = CType(My.Forms.GetCreditClassReport.GetPermissions, Main.UserPermissions)
      If Permissions.CanPrint = False Then
         CRMisc.ShowPrintButton = False
      Else
         CRMisc.ShowPrintButton = True
      End If
      If Permissions.CanExport = False Then
         CRMisc.ShowExportButton = False
      Else
         CRMisc.ShowExportButton = True
      End If
      ' Any table name not listed, Nothing included, falls to Case Else. For example, Table set to
      ' "CreditClassReport" binds SevenSectionReport, while "Fees" binds SectionedReport3.
      Select Case myTable
         Case "StudentCredits"
            ' A binding error is reported to the user, leaving the viewer without a report source.
            Try
               getCredit.SetDataSource(myInfo)
               CRMisc.ReportSource = getCredit
            Catch ex As Exception
               MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
         Case "CreditClassReport"
            Try
               getClass.SetDataSource(myInfo)
               CRMisc.ReportSource = getClass
            Catch ex As Exception
               MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
         Case "StudentWithdrawAssignments"
            Try
               StudentWithdrawAssignments.SetDataSource(myInfo)
               CRMisc.ReportSource = StudentWithdrawAssignments
            Catch ex As Exception
               MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
         Case Else
            Try
               getCreditFeeDetail.SetDataSource(myInfo)
               CRMisc.ReportSource = getCreditFeeDetail
            Catch ex As Exception
               MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
      End Select
      ' Every report not assigned to the viewer is disposed. If binding failed, no report became
      ' the source, so all four are disposed.
      For Each rpt As ReportDocument In New ReportDocument() {getClass, getCredit, getCreditFeeDetail, StudentWithdrawAssignments}
         If Not rpt Is CRMisc.ReportSource Then rpt.Dispose()
      Next


   End Sub
End Class
