<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student_Transcript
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
    Friend WithEvents CR_Transcript As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Student_Transcript))
        Me.CR_Transcript = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'CR_Transcript
        '
        Me.CR_Transcript.ActiveViewIndex = -1
        Me.CR_Transcript.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CR_Transcript.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CR_Transcript.Location = New System.Drawing.Point(0, 0)
        Me.CR_Transcript.Name = "CR_Transcript"
        Me.CR_Transcript.SelectionFormula = ""
        Me.CR_Transcript.Size = New System.Drawing.Size(526, 344)
        Me.CR_Transcript.TabIndex = 0
        Me.CR_Transcript.ViewTimeSelectionFormula = ""
        '
        'Student_Transcript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 344)
        Me.Controls.Add(Me.CR_Transcript)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Student_Transcript"
        Me.ShowInTaskbar = False
        Me.Text = "Student Transcript"
        Me.ResumeLayout(False)

    End Sub
End Class
