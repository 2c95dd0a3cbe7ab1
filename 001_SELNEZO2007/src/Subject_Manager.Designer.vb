<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Subject_Manager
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
        Me.components = New System.ComponentModel.Container
        Me.SubjectIdTextBox = New System.Windows.Forms.TextBox
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.WeightTextBox = New System.Windows.Forms.TextBox
        Me.PassMarkTextBox = New System.Windows.Forms.TextBox
        Me.AddButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SubjectIdLabel = New System.Windows.Forms.Label
        Me.NameLabel = New System.Windows.Forms.Label
        Me.WeightLabel = New System.Windows.Forms.Label
        Me.PassMarkLabel = New System.Windows.Forms.Label
        Me.CompulsoryLabel = New System.Windows.Forms.Label
        Me.ParentUnitLabel = New System.Windows.Forms.Label
        Me.YearLabel = New System.Windows.Forms.Label
        Me.CompulsoryComboBox = New System.Windows.Forms.ComboBox
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.TermComboBox = New System.Windows.Forms.ComboBox
        Me.YearComboBox = New System.Windows.Forms.ComboBox
        Me.ParentUnitComboBox = New System.Windows.Forms.ComboBox
        Me.TestScorePercentTextBox = New System.Windows.Forms.TextBox
        Me.SubjectToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.PercentLabel = New System.Windows.Forms.Label
        Me.TermLabel = New System.Windows.Forms.Label
        Me.PrerequisiteComboBox = New System.Windows.Forms.ComboBox
        Me.PrerequisiteLabel = New System.Windows.Forms.Label
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SubjectIdTextBox
        '
        Me.SubjectIdTextBox.Location = New System.Drawing.Point(18, 0)
        Me.SubjectIdTextBox.Name = "SubjectIdTextBox"
        Me.SubjectIdTextBox.Size = New System.Drawing.Size(198, 20)
        Me.SubjectIdTextBox.TabIndex = 0
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(18, 24)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(198, 20)
        Me.NameTextBox.TabIndex = 1
        '
        'WeightTextBox
        '
        Me.WeightTextBox.Location = New System.Drawing.Point(18, 48)
        Me.WeightTextBox.Name = "WeightTextBox"
        Me.WeightTextBox.Size = New System.Drawing.Size(198, 20)
        Me.WeightTextBox.TabIndex = 2
        '
        'PassMarkTextBox
        '
        Me.PassMarkTextBox.Location = New System.Drawing.Point(18, 72)
        Me.PassMarkTextBox.Name = "PassMarkTextBox"
        Me.PassMarkTextBox.Size = New System.Drawing.Size(198, 20)
        Me.PassMarkTextBox.TabIndex = 3
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(30, 304)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 10
        Me.AddButton.Text = "Add Sub"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Location = New System.Drawing.Point(224, 304)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(75, 23)
        Me.EditButton.TabIndex = 8
        Me.EditButton.Text = "Edit"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(321, 304)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(127, 304)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 11
        Me.DeleteButton.Text = "Delete "
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'SubjectIdLabel
        '
        Me.SubjectIdLabel.AutoSize = True
        Me.SubjectIdLabel.Location = New System.Drawing.Point(27, 48)
        Me.SubjectIdLabel.Name = "SubjectIdLabel"
        Me.SubjectIdLabel.Size = New System.Drawing.Size(61, 13)
        Me.SubjectIdLabel.TabIndex = 0
        Me.SubjectIdLabel.Text = "Subject ID"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(28, 72)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(39, 13)
        Me.NameLabel.TabIndex = 1
        Me.NameLabel.Text = "Name"
        '
        'WeightLabel
        '
        Me.WeightLabel.AutoSize = True
        Me.WeightLabel.Location = New System.Drawing.Point(28, 96)
        Me.WeightLabel.Name = "WeightLabel"
        Me.WeightLabel.Size = New System.Drawing.Size(45, 13)
        Me.WeightLabel.TabIndex = 2
        Me.WeightLabel.Text = "Weight"
        '
        'PassMarkLabel
        '
        Me.PassMarkLabel.AutoSize = True
        Me.PassMarkLabel.Location = New System.Drawing.Point(28, 120)
        Me.PassMarkLabel.Name = "PassMarkLabel"
        Me.PassMarkLabel.Size = New System.Drawing.Size(61, 13)
        Me.PassMarkLabel.TabIndex = 3
        Me.PassMarkLabel.Text = "Pass Mark"
        '
        'CompulsoryLabel
        '
        Me.CompulsoryLabel.AutoSize = True
        Me.CompulsoryLabel.Location = New System.Drawing.Point(28, 164)
        Me.CompulsoryLabel.Name = "CompulsoryLabel"
        Me.CompulsoryLabel.Size = New System.Drawing.Size(65, 13)
        Me.CompulsoryLabel.TabIndex = 4
        Me.CompulsoryLabel.Text = "Compulsory"
        '
        'ParentUnitLabel
        '
        Me.ParentUnitLabel.AutoSize = True
        Me.ParentUnitLabel.Location = New System.Drawing.Point(28, 189)
        Me.ParentUnitLabel.Name = "ParentUnitLabel"
        Me.ParentUnitLabel.Size = New System.Drawing.Size(64, 13)
        Me.ParentUnitLabel.TabIndex = 5
        Me.ParentUnitLabel.Text = "Parent Unit"
        '
        'YearLabel
        '
        Me.YearLabel.AutoSize = True
        Me.YearLabel.Location = New System.Drawing.Point(27, 214)
        Me.YearLabel.Name = "YearLabel"
        Me.YearLabel.Size = New System.Drawing.Size(29, 13)
        Me.YearLabel.TabIndex = 6
        Me.YearLabel.Text = "Year"
        '
        'CompulsoryComboBox
        '
        Me.CompulsoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompulsoryComboBox.FormattingEnabled = True
        Me.CompulsoryComboBox.Location = New System.Drawing.Point(18, 120)
        Me.CompulsoryComboBox.Name = "CompulsoryComboBox"
        Me.CompulsoryComboBox.Size = New System.Drawing.Size(198, 21)
        Me.CompulsoryComboBox.Sorted = True
        Me.CompulsoryComboBox.TabIndex = 5
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PrerequisiteComboBox)
        Me.MainPanel.Controls.Add(Me.TermComboBox)
        Me.MainPanel.Controls.Add(Me.YearComboBox)
        Me.MainPanel.Controls.Add(Me.ParentUnitComboBox)
        Me.MainPanel.Controls.Add(Me.CompulsoryComboBox)
        Me.MainPanel.Controls.Add(Me.TestScorePercentTextBox)
        Me.MainPanel.Controls.Add(Me.PassMarkTextBox)
        Me.MainPanel.Controls.Add(Me.WeightTextBox)
        Me.MainPanel.Controls.Add(Me.NameTextBox)
        Me.MainPanel.Controls.Add(Me.SubjectIdTextBox)
        Me.MainPanel.Enabled = False
        Me.MainPanel.Location = New System.Drawing.Point(165, 41)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(232, 257)
        Me.MainPanel.TabIndex = 7
        '
        'TermComboBox
        '
        Me.TermComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TermComboBox.FormattingEnabled = True
        Me.TermComboBox.Location = New System.Drawing.Point(18, 197)
        Me.TermComboBox.Name = "TermComboBox"
        Me.TermComboBox.Size = New System.Drawing.Size(198, 21)
        Me.TermComboBox.TabIndex = 8
        '
        'YearComboBox
        '
        Me.YearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YearComboBox.FormattingEnabled = True
        Me.YearComboBox.Location = New System.Drawing.Point(18, 170)
        Me.YearComboBox.Name = "YearComboBox"
        Me.YearComboBox.Size = New System.Drawing.Size(198, 21)
        Me.YearComboBox.TabIndex = 7
        '
        'ParentUnitComboBox
        '
        Me.ParentUnitComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ParentUnitComboBox.FormattingEnabled = True
        Me.ParentUnitComboBox.Location = New System.Drawing.Point(18, 145)
        Me.ParentUnitComboBox.Name = "ParentUnitComboBox"
        Me.ParentUnitComboBox.Size = New System.Drawing.Size(198, 21)
        Me.ParentUnitComboBox.TabIndex = 6
        '
        'TestScorePercentTextBox
        '
        Me.TestScorePercentTextBox.Location = New System.Drawing.Point(18, 96)
        Me.TestScorePercentTextBox.Name = "TestScorePercentTextBox"
        Me.TestScorePercentTextBox.Size = New System.Drawing.Size(198, 20)
        Me.TestScorePercentTextBox.TabIndex = 4
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Location = New System.Drawing.Point(28, 288)
        Me.NoteLabel.Name = "NoteLabel"
        Me.NoteLabel.Size = New System.Drawing.Size(82, 13)
        Me.NoteLabel.TabIndex = 12
        Me.NoteLabel.Text = "Test Score Perc"
        '
        'PercentLabel
        '
        Me.PercentLabel.AutoSize = True
        Me.PercentLabel.Location = New System.Drawing.Point(27, 144)
        Me.PercentLabel.Name = "PercentLabel"
        Me.PercentLabel.Size = New System.Drawing.Size(74, 13)
        Me.PercentLabel.TabIndex = 3
        Me.PercentLabel.Text = "Subject Level"
        '
        'TermLabel
        '
        Me.TermLabel.AutoSize = True
        Me.TermLabel.Location = New System.Drawing.Point(28, 241)
        Me.TermLabel.Name = "TermLabel"
        Me.TermLabel.Size = New System.Drawing.Size(31, 13)
        Me.TermLabel.TabIndex = 6
        Me.TermLabel.Text = "Term"
        '
        'PrerequisiteComboBox
        '
        Me.PrerequisiteComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrerequisiteComboBox.FormattingEnabled = True
        Me.PrerequisiteComboBox.Location = New System.Drawing.Point(18, 224)
        Me.PrerequisiteComboBox.Name = "PrerequisiteComboBox"
        Me.PrerequisiteComboBox.Size = New System.Drawing.Size(198, 21)
        Me.PrerequisiteComboBox.TabIndex = 8
        '
        'PrerequisiteLabel
        '
        Me.PrerequisiteLabel.AutoSize = True
        Me.PrerequisiteLabel.Location = New System.Drawing.Point(28, 268)
        Me.PrerequisiteLabel.Name = "PrerequisiteLabel"
        Me.PrerequisiteLabel.Size = New System.Drawing.Size(65, 13)
        Me.PrerequisiteLabel.TabIndex = 6
        Me.PrerequisiteLabel.Text = "Prerequisite"
        '
        'Subject_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(428, 339)
        Me.Controls.Add(Me.NoteLabel)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.PrerequisiteLabel)
        Me.Controls.Add(Me.TermLabel)
        Me.Controls.Add(Me.YearLabel)
        Me.Controls.Add(Me.ParentUnitLabel)
        Me.Controls.Add(Me.CompulsoryLabel)
        Me.Controls.Add(Me.PercentLabel)
        Me.Controls.Add(Me.PassMarkLabel)
        Me.Controls.Add(Me.WeightLabel)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.SubjectIdLabel)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.AddButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Subject_Manager"
        Me.ShowInTaskbar = False
        Me.Text = "Subject Manager"
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SubjectIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PassMarkTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SubjectIdLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents PassMarkLabel As System.Windows.Forms.Label
    Friend WithEvents CompulsoryLabel As System.Windows.Forms.Label
    Friend WithEvents ParentUnitLabel As System.Windows.Forms.Label
    Friend WithEvents YearLabel As System.Windows.Forms.Label
    Friend WithEvents CompulsoryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents SubjectToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ParentUnitComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents YearComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TestScorePercentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PercentLabel As System.Windows.Forms.Label
    Friend WithEvents TermComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TermLabel As System.Windows.Forms.Label
    Friend WithEvents PrerequisiteComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PrerequisiteLabel As System.Windows.Forms.Label
End Class
