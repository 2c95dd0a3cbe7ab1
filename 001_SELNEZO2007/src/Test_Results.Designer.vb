<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Test_Results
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Test_Results))
        Me.ReportViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.FilterPanel = New System.Windows.Forms.Panel
        Me.LevelLabel = New System.Windows.Forms.Label
        Me.TermLabel = New System.Windows.Forms.Label
        Me.UnitsLabel = New System.Windows.Forms.Label
        Me.LevelComboBox = New System.Windows.Forms.ComboBox
        Me.TermComboBox = New System.Windows.Forms.ComboBox
        Me.UnitsComboBox = New System.Windows.Forms.ComboBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.UpdateButton = New System.Windows.Forms.Button
        Me.ReportPanel = New System.Windows.Forms.Panel
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.FilterPanel.SuspendLayout()
        Me.ReportPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReportViewer
        '
        Me.ReportViewer.ActiveViewIndex = -1
        Me.ReportViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ReportViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer.Name = "CV_Test"
        Me.ReportViewer.SelectionFormula = ""
        Me.ReportViewer.Size = New System.Drawing.Size(773, 325)
        Me.ReportViewer.TabIndex = 0
        Me.ReportViewer.ViewTimeSelectionFormula = ""
        '
        'FilterPanel
        '
        Me.FilterPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterPanel.Controls.Add(Me.LevelLabel)
        Me.FilterPanel.Controls.Add(Me.TermLabel)
        Me.FilterPanel.Controls.Add(Me.UnitsLabel)
        Me.FilterPanel.Controls.Add(Me.LevelComboBox)
        Me.FilterPanel.Controls.Add(Me.TermComboBox)
        Me.FilterPanel.Controls.Add(Me.UnitsComboBox)
        Me.FilterPanel.Location = New System.Drawing.Point(6, 8)
        Me.FilterPanel.Name = "Panel1"
        Me.FilterPanel.Size = New System.Drawing.Size(773, 32)
        Me.FilterPanel.TabIndex = 1
        '
        'LevelLabel
        '
        Me.LevelLabel.AutoSize = True
        Me.LevelLabel.Location = New System.Drawing.Point(546, 11)
        Me.LevelLabel.Name = "Label1"
        Me.LevelLabel.Size = New System.Drawing.Size(66, 13)
        Me.LevelLabel.TabIndex = 4
        Me.LevelLabel.Text = "School Unit"
        '
        'TermLabel
        '
        Me.TermLabel.AutoSize = True
        Me.TermLabel.Location = New System.Drawing.Point(298, 11)
        Me.TermLabel.Name = "Label3"
        Me.TermLabel.Size = New System.Drawing.Size(64, 13)
        Me.TermLabel.TabIndex = 2
        Me.TermLabel.Text = "Study Level"
        '
        'UnitsLabel
        '
        Me.UnitsLabel.AutoSize = True
        Me.UnitsLabel.Location = New System.Drawing.Point(3, 11)
        Me.UnitsLabel.Name = "Label2"
        Me.UnitsLabel.Size = New System.Drawing.Size(76, 13)
        Me.UnitsLabel.TabIndex = 0
        Me.UnitsLabel.Text = "Subject Course"
        '
        'LevelComboBox
        '
        Me.LevelComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LevelComboBox.FormattingEnabled = True
        Me.LevelComboBox.Location = New System.Drawing.Point(647, 6)
        Me.LevelComboBox.Name = "Cmb_Units"
        Me.LevelComboBox.Size = New System.Drawing.Size(126, 21)
        Me.LevelComboBox.Sorted = True
        Me.LevelComboBox.TabIndex = 5
        '
        'TermComboBox
        '
        Me.TermComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TermComboBox.FormattingEnabled = True
        Me.TermComboBox.Location = New System.Drawing.Point(373, 6)
        Me.TermComboBox.Name = "Cmb_Level"
        Me.TermComboBox.Size = New System.Drawing.Size(126, 21)
        Me.TermComboBox.Sorted = True
        Me.TermComboBox.TabIndex = 3
        '
        'UnitsComboBox
        '
        Me.UnitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitsComboBox.FormattingEnabled = True
        Me.UnitsComboBox.Location = New System.Drawing.Point(115, 6)
        Me.UnitsComboBox.Name = "Cmb_Term"
        Me.UnitsComboBox.Size = New System.Drawing.Size(177, 21)
        Me.UnitsComboBox.Sorted = True
        Me.UnitsComboBox.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(621, 4)
        Me.CloseButton.Name = "Btn_Close"
        Me.CloseButton.Size = New System.Drawing.Size(152, 28)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'UpdateButton
        '
        Me.UpdateButton.Location = New System.Drawing.Point(3, 1)
        Me.UpdateButton.Name = "Btn_update"
        Me.UpdateButton.Size = New System.Drawing.Size(152, 28)
        Me.UpdateButton.TabIndex = 0
        Me.UpdateButton.Text = "Update"
        Me.UpdateButton.UseVisualStyleBackColor = True
        '
        'ReportPanel
        '
        Me.ReportPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportPanel.Controls.Add(Me.ReportViewer)
        Me.ReportPanel.Location = New System.Drawing.Point(6, 41)
        Me.ReportPanel.Name = "Panel2"
        Me.ReportPanel.Size = New System.Drawing.Size(773, 325)
        Me.ReportPanel.TabIndex = 2
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPanel.Controls.Add(Me.UpdateButton)
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Location = New System.Drawing.Point(6, 372)
        Me.ButtonPanel.Name = "Panel3"
        Me.ButtonPanel.Size = New System.Drawing.Size(785, 32)
        Me.ButtonPanel.TabIndex = 3
        '
        'Test_Results
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 403)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.ReportPanel)
        Me.Controls.Add(Me.FilterPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Test_Results"
        Me.ShowInTaskbar = False
        Me.Text = "Student Results"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.ReportPanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents ReportPanel As System.Windows.Forms.Panel
    Friend WithEvents UnitsLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents UpdateButton As System.Windows.Forms.Button
    Friend WithEvents UnitsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents LevelLabel As System.Windows.Forms.Label
    Friend WithEvents TermLabel As System.Windows.Forms.Label
    Friend WithEvents LevelComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TermComboBox As System.Windows.Forms.ComboBox

End Class
