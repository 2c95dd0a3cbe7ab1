<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Score_Input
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
        Me.StudentIdTextBox = New System.Windows.Forms.TextBox
        Me.ScoreTypeComboBox = New System.Windows.Forms.ComboBox
        Me.ScoreTextBox = New System.Windows.Forms.TextBox
        Me.StudentIdLabel = New System.Windows.Forms.Label
        Me.StudentFirstNameLabel = New System.Windows.Forms.Label
        Me.lbl_Subject_Name = New System.Windows.Forms.Label
        Me.ScoreTypeLabel = New System.Windows.Forms.Label
        Me.lbl_Score = New System.Windows.Forms.Label
        Me.SubjectNameComboBox = New System.Windows.Forms.ComboBox
        Me.EditButton = New System.Windows.Forms.Button
        Me.CloseButton = New System.Windows.Forms.Button
        Me.StudentFirstNameTextBox = New System.Windows.Forms.TextBox
        Me.StudentLastNameTextBox = New System.Windows.Forms.TextBox
        Me.StudentLastNameLabel = New System.Windows.Forms.Label
        Me.SearchLinkLabel = New System.Windows.Forms.LinkLabel
        Me.BaseTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TestScoreLinkLabel = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'StudentIdTextBox
        '
        Me.StudentIdTextBox.Location = New System.Drawing.Point(130, 21)
        Me.StudentIdTextBox.Name = "txt_Student_ID"
        Me.StudentIdTextBox.Size = New System.Drawing.Size(200, 20)
        Me.StudentIdTextBox.TabIndex = 1
        '
        'ScoreTypeComboBox
        '
        Me.ScoreTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ScoreTypeComboBox.Enabled = False
        Me.ScoreTypeComboBox.FormattingEnabled = True
        Me.ScoreTypeComboBox.Location = New System.Drawing.Point(130, 122)
        Me.ScoreTypeComboBox.Name = "Cmb_Score_Type"
        Me.ScoreTypeComboBox.Size = New System.Drawing.Size(200, 21)
        Me.ScoreTypeComboBox.TabIndex = 9
        '
        'ScoreTextBox
        '
        Me.ScoreTextBox.Enabled = False
        Me.ScoreTextBox.Location = New System.Drawing.Point(130, 148)
        Me.ScoreTextBox.Name = "txt_Score"
        Me.ScoreTextBox.Size = New System.Drawing.Size(71, 20)
        Me.ScoreTextBox.TabIndex = 11
        '
        'StudentIdLabel
        '
        Me.StudentIdLabel.AutoSize = True
        Me.StudentIdLabel.Location = New System.Drawing.Point(13, 28)
        Me.StudentIdLabel.Name = "lbl_Student_ID"
        Me.StudentIdLabel.Size = New System.Drawing.Size(58, 13)
        Me.StudentIdLabel.TabIndex = 0
        Me.StudentIdLabel.Text = "Student ID"
        '
        'StudentFirstNameLabel
        '
        Me.StudentFirstNameLabel.AutoSize = True
        Me.StudentFirstNameLabel.Location = New System.Drawing.Point(12, 53)
        Me.StudentFirstNameLabel.Name = "lbl_Student_FName"
        Me.StudentFirstNameLabel.Size = New System.Drawing.Size(97, 13)
        Me.StudentFirstNameLabel.TabIndex = 2
        Me.StudentFirstNameLabel.Text = "Student First Name"
        '
        'lbl_Subject_Name
        '
        Me.lbl_Subject_Name.AutoSize = True
        Me.lbl_Subject_Name.Location = New System.Drawing.Point(12, 104)
        Me.lbl_Subject_Name.Name = "lbl_Subject_Name"
        Me.lbl_Subject_Name.Size = New System.Drawing.Size(74, 13)
        Me.lbl_Subject_Name.TabIndex = 6
        Me.lbl_Subject_Name.Text = "Subject Name"
        '
        'ScoreTypeLabel
        '
        Me.ScoreTypeLabel.AutoSize = True
        Me.ScoreTypeLabel.Location = New System.Drawing.Point(13, 130)
        Me.ScoreTypeLabel.Name = "lbl_Score_Type"
        Me.ScoreTypeLabel.Size = New System.Drawing.Size(62, 13)
        Me.ScoreTypeLabel.TabIndex = 8
        Me.ScoreTypeLabel.Text = "Score Type"
        '
        'lbl_Score
        '
        Me.lbl_Score.AutoSize = True
        Me.lbl_Score.Location = New System.Drawing.Point(13, 155)
        Me.lbl_Score.Name = "lbl_Score"
        Me.lbl_Score.Size = New System.Drawing.Size(35, 13)
        Me.lbl_Score.TabIndex = 10
        Me.lbl_Score.Text = "Score"
        '
        'SubjectNameComboBox
        '
        Me.SubjectNameComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectNameComboBox.Enabled = False
        Me.SubjectNameComboBox.FormattingEnabled = True
        Me.SubjectNameComboBox.Location = New System.Drawing.Point(130, 96)
        Me.SubjectNameComboBox.Name = "Cmb_Subject_Name"
        Me.SubjectNameComboBox.Size = New System.Drawing.Size(200, 21)
        Me.SubjectNameComboBox.TabIndex = 7
        '
        'EditButton
        '
        Me.EditButton.Enabled = False
        Me.EditButton.Location = New System.Drawing.Point(13, 203)
        Me.EditButton.Name = "btn_Edit"
        Me.EditButton.Size = New System.Drawing.Size(134, 23)
        Me.EditButton.TabIndex = 15
        Me.EditButton.Text = "&Edit"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(196, 203)
        Me.CloseButton.Name = "btn_Close"
        Me.CloseButton.Size = New System.Drawing.Size(134, 23)
        Me.CloseButton.TabIndex = 16
        Me.CloseButton.Text = "&Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'StudentFirstNameTextBox
        '
        Me.StudentFirstNameTextBox.Enabled = False
        Me.StudentFirstNameTextBox.Location = New System.Drawing.Point(130, 46)
        Me.StudentFirstNameTextBox.Name = "txt_Student_FName"
        Me.StudentFirstNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.StudentFirstNameTextBox.TabIndex = 3
        '
        'StudentLastNameTextBox
        '
        Me.StudentLastNameTextBox.Enabled = False
        Me.StudentLastNameTextBox.Location = New System.Drawing.Point(130, 71)
        Me.StudentLastNameTextBox.Name = "txt_Student_LName"
        Me.StudentLastNameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.StudentLastNameTextBox.TabIndex = 5
        '
        'StudentLastNameLabel
        '
        Me.StudentLastNameLabel.AutoSize = True
        Me.StudentLastNameLabel.Location = New System.Drawing.Point(12, 78)
        Me.StudentLastNameLabel.Name = "lbl_Student_LName"
        Me.StudentLastNameLabel.Size = New System.Drawing.Size(98, 13)
        Me.StudentLastNameLabel.TabIndex = 4
        Me.StudentLastNameLabel.Text = "Student Last Name"
        '
        'SearchLinkLabel
        '
        Me.SearchLinkLabel.AutoSize = True
        Me.SearchLinkLabel.Location = New System.Drawing.Point(129, 178)
        Me.SearchLinkLabel.Name = "Lnk_Search"
        Me.SearchLinkLabel.Size = New System.Drawing.Size(41, 13)
        Me.SearchLinkLabel.TabIndex = 12
        Me.SearchLinkLabel.TabStop = True
        Me.SearchLinkLabel.Text = "Search"
        '
        'BaseTextBox
        '
        Me.BaseTextBox.Enabled = False
        Me.BaseTextBox.Location = New System.Drawing.Point(259, 148)
        Me.BaseTextBox.Name = "Txt_Base"
        Me.BaseTextBox.Size = New System.Drawing.Size(71, 20)
        Me.BaseTextBox.TabIndex = 14
        Me.BaseTextBox.Text = "100"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(207, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Base"
        '
        'TestScoreLinkLabel
        '
        Me.TestScoreLinkLabel.AutoSize = True
        Me.TestScoreLinkLabel.Enabled = False
        Me.TestScoreLinkLabel.Location = New System.Drawing.Point(202, 178)
        Me.TestScoreLinkLabel.Name = "Lnk_Test_Score"
        Me.TestScoreLinkLabel.Size = New System.Drawing.Size(128, 13)
        Me.TestScoreLinkLabel.TabIndex = 12
        Me.TestScoreLinkLabel.TabStop = True
        Me.TestScoreLinkLabel.Text = "View Test Score Summary"
        '
        'Score_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 238)
        Me.Controls.Add(Me.TestScoreLinkLabel)
        Me.Controls.Add(Me.SearchLinkLabel)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Score)
        Me.Controls.Add(Me.ScoreTypeLabel)
        Me.Controls.Add(Me.lbl_Subject_Name)
        Me.Controls.Add(Me.StudentLastNameLabel)
        Me.Controls.Add(Me.StudentFirstNameLabel)
        Me.Controls.Add(Me.StudentIdLabel)
        Me.Controls.Add(Me.BaseTextBox)
        Me.Controls.Add(Me.ScoreTextBox)
        Me.Controls.Add(Me.StudentLastNameTextBox)
        Me.Controls.Add(Me.StudentFirstNameTextBox)
        Me.Controls.Add(Me.StudentIdTextBox)
        Me.Controls.Add(Me.ScoreTypeComboBox)
        Me.Controls.Add(Me.SubjectNameComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Score_Input"
        Me.ShowInTaskbar = False
        Me.Text = "Student Score Input"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StudentIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ScoreTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ScoreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StudentIdLabel As System.Windows.Forms.Label
    Friend WithEvents StudentFirstNameLabel As System.Windows.Forms.Label
    Friend WithEvents lbl_Subject_Name As System.Windows.Forms.Label
    Friend WithEvents ScoreTypeLabel As System.Windows.Forms.Label
    Friend WithEvents lbl_Score As System.Windows.Forms.Label
    Friend WithEvents SubjectNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents StudentFirstNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StudentLastNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StudentLastNameLabel As System.Windows.Forms.Label
    Friend WithEvents SearchLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents BaseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TestScoreLinkLabel As System.Windows.Forms.LinkLabel
End Class
