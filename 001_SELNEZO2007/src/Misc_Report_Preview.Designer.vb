<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Misc_Report_Preview
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub
   Friend WithEvents CRMisc As CrystalDecisions.Windows.Forms.CrystalReportViewer

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Misc_Report_Preview))
      Me.CRMisc = New CrystalDecisions.Windows.Forms.CrystalReportViewer
      Me.SuspendLayout()
      '
      'CRMisc
      '
      Me.CRMisc.ActiveViewIndex = -1
      Me.CRMisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.CRMisc.Dock = System.Windows.Forms.DockStyle.Fill
      Me.CRMisc.Location = New System.Drawing.Point(0, 0)
      Me.CRMisc.Name = "CRMisc"
      Me.CRMisc.SelectionFormula = ""
      Me.CRMisc.Size = New System.Drawing.Size(787, 391)
      Me.CRMisc.TabIndex = 0
      Me.CRMisc.ViewTimeSelectionFormula = ""
      '
      'Misc_Report_Preview
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(787, 391)
      Me.Controls.Add(Me.CRMisc)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "Misc_Report_Preview"
      Me.Text = "Misc Report Preview"
      Me.ResumeLayout(False)

   End Sub

End Class
