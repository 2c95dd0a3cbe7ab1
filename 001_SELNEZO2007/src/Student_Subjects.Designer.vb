<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Student_Subjects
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
        Me.SubjectNameCombo = New System.Windows.Forms.ComboBox
        Me.SubjectIdBox = New System.Windows.Forms.TextBox
        Me.StudentIdBox = New System.Windows.Forms.TextBox
        Me.ScoreBox = New System.Windows.Forms.TextBox
        Me.SubjectYearBox = New System.Windows.Forms.TextBox
        Me.CompulsoryStatusBox = New System.Windows.Forms.TextBox
        Me.PassStatusBox = New System.Windows.Forms.TextBox
        Me.SubjectIdLabel = New System.Windows.Forms.Label
        Me.StudentIdLabel = New System.Windows.Forms.Label
        Me.SubjectNameLabel = New System.Windows.Forms.Label
        Me.ScoreLabel = New System.Windows.Forms.Label
        Me.SubjectYearLabel = New System.Windows.Forms.Label
        Me.CompulsoryStatusLabel = New System.Windows.Forms.Label
        Me.PassStatusLabel = New System.Windows.Forms.Label
        Me.FindSubjectLink = New System.Windows.Forms.LinkLabel
        Me.DetailsPanel = New System.Windows.Forms.Panel
        Me.TermScoreLabel = New System.Windows.Forms.Label
        Me.TermScoreBox = New System.Windows.Forms.TextBox
        Me.AutoInsertLink = New System.Windows.Forms.LinkLabel
        Me.ActionsPanel = New System.Windows.Forms.Panel
        Me.CloseButton = New System.Windows.Forms.Button
        Me.EditButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.AddButton = New System.Windows.Forms.Button
        Me.InactiveLink = New System.Windows.Forms.LinkLabel
        Me.DetailsPanel.SuspendLayout()
        Me.ActionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SubjectNameCombo
        '
        Me.SubjectNameCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubjectNameCombo.Enabled = False
        Me.SubjectNameCombo.FormattingEnabled = True
        Me.SubjectNameCombo.Location = New System.Drawing.Point(105, 74)
        Me.SubjectNameCombo.Name = "Cmb_Subject_Name"
        Me.SubjectNameCombo.Size = New System.Drawing.Size(157, 21)
        Me.SubjectNameCombo.TabIndex = 6
        '
        'SubjectIdBox
        '
        Me.SubjectIdBox.Enabled = False
        Me.SubjectIdBox.Location = New System.Drawing.Point(105, 5)
        Me.SubjectIdBox.Name = "txt_Subject_ID"
        Me.SubjectIdBox.Size = New System.Drawing.Size(157, 20)
        Me.SubjectIdBox.TabIndex = 1
        '
        'StudentIdBox
        '
        Me.StudentIdBox.Enabled = False
        Me.StudentIdBox.Location = New System.Drawing.Point(105, 47)
        Me.StudentIdBox.Name = "txt_Student_ID"
        Me.StudentIdBox.Size = New System.Drawing.Size(157, 20)
        Me.StudentIdBox.TabIndex = 4
        '
        'ScoreBox
        '
        Me.ScoreBox.Enabled = False
        Me.ScoreBox.Location = New System.Drawing.Point(105, 101)
        Me.ScoreBox.Name = "txt_Score"
        Me.ScoreBox.Size = New System.Drawing.Size(44, 20)
        Me.ScoreBox.TabIndex = 8
        '
        'SubjectYearBox
        '
        Me.SubjectYearBox.Enabled = False
        Me.SubjectYearBox.Location = New System.Drawing.Point(105, 127)
        Me.SubjectYearBox.Name = "txt_Subject_Year"
        Me.SubjectYearBox.Size = New System.Drawing.Size(157, 20)
        Me.SubjectYearBox.TabIndex = 12
        '
        'CompulsoryStatusBox
        '
        Me.CompulsoryStatusBox.Enabled = False
        Me.CompulsoryStatusBox.Location = New System.Drawing.Point(105, 153)
        Me.CompulsoryStatusBox.Name = "txt_Compulsory_status"
        Me.CompulsoryStatusBox.Size = New System.Drawing.Size(157, 20)
        Me.CompulsoryStatusBox.TabIndex = 14
        '
        'PassStatusBox
        '
        Me.PassStatusBox.Enabled = False
        Me.PassStatusBox.Location = New System.Drawing.Point(105, 179)
        Me.PassStatusBox.Name = "txt_Pass_Status"
        Me.PassStatusBox.Size = New System.Drawing.Size(157, 20)
        Me.PassStatusBox.TabIndex = 16
        '
        'SubjectIdLabel
        '
        Me.SubjectIdLabel.AutoSize = True
        Me.SubjectIdLabel.Location = New System.Drawing.Point(5, 12)
        Me.SubjectIdLabel.Name = "Lbl_Subject_ID"
        Me.SubjectIdLabel.Size = New System.Drawing.Size(57, 13)
        Me.SubjectIdLabel.TabIndex = 0
        Me.SubjectIdLabel.Text = "Subject ID"
        '
        'StudentIdLabel
        '
        Me.StudentIdLabel.AutoSize = True
        Me.StudentIdLabel.Location = New System.Drawing.Point(5, 56)
        Me.StudentIdLabel.Name = "lbl_Student_ID"
        Me.StudentIdLabel.Size = New System.Drawing.Size(58, 13)
        Me.StudentIdLabel.TabIndex = 3
        Me.StudentIdLabel.Text = "Student ID"
        '
        'SubjectNameLabel
        '
        Me.SubjectNameLabel.AutoSize = True
        Me.SubjectNameLabel.Location = New System.Drawing.Point(5, 82)
        Me.SubjectNameLabel.Name = "lbl_Subject_Name"
        Me.SubjectNameLabel.Size = New System.Drawing.Size(74, 13)
        Me.SubjectNameLabel.TabIndex = 5
        Me.SubjectNameLabel.Text = "Subject Name"
        '
        'ScoreLabel
        '
        Me.ScoreLabel.AutoSize = True
        Me.ScoreLabel.Location = New System.Drawing.Point(5, 108)
        Me.ScoreLabel.Name = "lbl_Score"
        Me.ScoreLabel.Size = New System.Drawing.Size(61, 13)
        Me.ScoreLabel.TabIndex = 7
        Me.ScoreLabel.Text = "Subject Score"
        '
        'SubjectYearLabel
        '
        Me.SubjectYearLabel.AutoSize = True
        Me.SubjectYearLabel.Location = New System.Drawing.Point(5, 134)
        Me.SubjectYearLabel.Name = "lbl_Subject_Year"
        Me.SubjectYearLabel.Size = New System.Drawing.Size(68, 13)
        Me.SubjectYearLabel.TabIndex = 11
        Me.SubjectYearLabel.Text = "Subject Year"
        '
        'CompulsoryStatusLabel
        '
        Me.CompulsoryStatusLabel.AutoSize = True
        Me.CompulsoryStatusLabel.Location = New System.Drawing.Point(5, 160)
        Me.CompulsoryStatusLabel.Name = "lbl_Compulsory_status"
        Me.CompulsoryStatusLabel.Size = New System.Drawing.Size(92, 13)
        Me.CompulsoryStatusLabel.TabIndex = 13
        Me.CompulsoryStatusLabel.Text = "Compulsory status"
        '
        'PassStatusLabel
        '
        Me.PassStatusLabel.AutoSize = True
        Me.PassStatusLabel.Location = New System.Drawing.Point(5, 186)
        Me.PassStatusLabel.Name = "lbl_Pass_Status"
        Me.PassStatusLabel.Size = New System.Drawing.Size(63, 13)
        Me.PassStatusLabel.TabIndex = 15
        Me.PassStatusLabel.Text = "Pass Status"
        '
        'FindSubjectLink
        '
        Me.FindSubjectLink.AutoSize = True
        Me.FindSubjectLink.Location = New System.Drawing.Point(105, 32)
        Me.FindSubjectLink.Name = "lbl_Find_Subject"
        Me.FindSubjectLink.Size = New System.Drawing.Size(66, 13)
        Me.FindSubjectLink.TabIndex = 2
        Me.FindSubjectLink.TabStop = True
        Me.FindSubjectLink.Text = "Find Subject"
        '
        'DetailsPanel
        '
        Me.DetailsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailsPanel.Controls.Add(Me.FindSubjectLink)
        Me.DetailsPanel.Controls.Add(Me.PassStatusLabel)
        Me.DetailsPanel.Controls.Add(Me.CompulsoryStatusLabel)
        Me.DetailsPanel.Controls.Add(Me.SubjectYearLabel)
        Me.DetailsPanel.Controls.Add(Me.TermScoreLabel)
        Me.DetailsPanel.Controls.Add(Me.ScoreLabel)
        Me.DetailsPanel.Controls.Add(Me.SubjectNameLabel)
        Me.DetailsPanel.Controls.Add(Me.StudentIdLabel)
        Me.DetailsPanel.Controls.Add(Me.SubjectIdLabel)
        Me.DetailsPanel.Controls.Add(Me.PassStatusBox)
        Me.DetailsPanel.Controls.Add(Me.CompulsoryStatusBox)
        Me.DetailsPanel.Controls.Add(Me.SubjectYearBox)
        Me.DetailsPanel.Controls.Add(Me.TermScoreBox)
        Me.DetailsPanel.Controls.Add(Me.ScoreBox)
        Me.DetailsPanel.Controls.Add(Me.StudentIdBox)
        Me.DetailsPanel.Controls.Add(Me.SubjectIdBox)
        Me.DetailsPanel.Controls.Add(Me.SubjectNameCombo)
        Me.DetailsPanel.Enabled = False
        Me.DetailsPanel.Location = New System.Drawing.Point(7, 28)
        Me.DetailsPanel.Name = "Panel1"
        Me.DetailsPanel.Size = New System.Drawing.Size(279, 214)
        Me.DetailsPanel.TabIndex = 0
        '
        'TermScoreLabel
        '
        Me.TermScoreLabel.AutoSize = True
        Me.TermScoreLabel.Location = New System.Drawing.Point(153, 108)
        Me.TermScoreLabel.Name = "Label1"
        Me.TermScoreLabel.Size = New System.Drawing.Size(59, 13)
        Me.TermScoreLabel.TabIndex = 9
        Me.TermScoreLabel.Text = "Total Score"
        '
        'TermScoreBox
        '
        Me.TermScoreBox.Enabled = False
        Me.TermScoreBox.Location = New System.Drawing.Point(218, 101)
        Me.TermScoreBox.Name = "Txt_T_Score"
        Me.TermScoreBox.Size = New System.Drawing.Size(44, 20)
        Me.TermScoreBox.TabIndex = 10
        '
        'AutoInsertLink
        '
        Me.AutoInsertLink.AutoSize = True
        Me.AutoInsertLink.Location = New System.Drawing.Point(110, 245)
        Me.AutoInsertLink.Name = "lbl_Auto_Insert_Subjects"
        Me.AutoInsertLink.Size = New System.Drawing.Size(102, 13)
        Me.AutoInsertLink.TabIndex = 2
        Me.AutoInsertLink.TabStop = True
        Me.AutoInsertLink.Text = "Auto Insert Subjects"
        '
        'ActionsPanel
        '
        Me.ActionsPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ActionsPanel.Controls.Add(Me.CloseButton)
        Me.ActionsPanel.Controls.Add(Me.EditButton)
        Me.ActionsPanel.Controls.Add(Me.DeleteButton)
        Me.ActionsPanel.Controls.Add(Me.AddButton)
        Me.ActionsPanel.Location = New System.Drawing.Point(295, 28)
        Me.ActionsPanel.Name = "Panel2"
        Me.ActionsPanel.Size = New System.Drawing.Size(132, 214)
        Me.ActionsPanel.TabIndex = 1
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(12, 176)
        Me.CloseButton.Name = "btn_Close"
        Me.CloseButton.Size = New System.Drawing.Size(104, 23)
        Me.CloseButton.TabIndex = 1
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Location = New System.Drawing.Point(12, 118)
        Me.EditButton.Name = "btn_Edit"
        Me.EditButton.Size = New System.Drawing.Size(104, 23)
        Me.EditButton.TabIndex = 0
        Me.EditButton.Text = "Edit"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(12, 60)
        Me.DeleteButton.Name = "btn_Delete"
        Me.DeleteButton.Size = New System.Drawing.Size(104, 23)
        Me.DeleteButton.TabIndex = 3
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(12, 2)
        Me.AddButton.Name = "btn_Add"
        Me.AddButton.Size = New System.Drawing.Size(104, 23)
        Me.AddButton.TabIndex = 2
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'InactiveLink
        '
        Me.InactiveLink.AutoSize = True
        Me.InactiveLink.Location = New System.Drawing.Point(295, 245)
        Me.InactiveLink.Name = "Lnk_Inactive"
        Me.InactiveLink.Size = New System.Drawing.Size(75, 13)
        Me.InactiveLink.TabIndex = 3
        Me.InactiveLink.TabStop = True
        Me.InactiveLink.Text = "Make Inactive"
        '
        'Student_Subjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 271)
        Me.Controls.Add(Me.InactiveLink)
        Me.Controls.Add(Me.AutoInsertLink)
        Me.Controls.Add(Me.ActionsPanel)
        Me.Controls.Add(Me.DetailsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Student_Subject"
        Me.ShowInTaskbar = False
        Me.Text = "Required Subjects"
        Me.DetailsPanel.ResumeLayout(False)
        Me.DetailsPanel.PerformLayout()
        Me.ActionsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SubjectNameCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SubjectIdBox As System.Windows.Forms.TextBox
    Friend WithEvents StudentIdBox As System.Windows.Forms.TextBox
    Friend WithEvents ScoreBox As System.Windows.Forms.TextBox
    Friend WithEvents SubjectYearBox As System.Windows.Forms.TextBox
    Friend WithEvents CompulsoryStatusBox As System.Windows.Forms.TextBox
    Friend WithEvents PassStatusBox As System.Windows.Forms.TextBox
    Friend WithEvents SubjectIdLabel As System.Windows.Forms.Label
    Friend WithEvents StudentIdLabel As System.Windows.Forms.Label
    Friend WithEvents SubjectNameLabel As System.Windows.Forms.Label
    Friend WithEvents ScoreLabel As System.Windows.Forms.Label
    Friend WithEvents SubjectYearLabel As System.Windows.Forms.Label
    Friend WithEvents CompulsoryStatusLabel As System.Windows.Forms.Label
    Friend WithEvents PassStatusLabel As System.Windows.Forms.Label
    Friend WithEvents FindSubjectLink As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailsPanel As System.Windows.Forms.Panel
    Friend WithEvents ActionsPanel As System.Windows.Forms.Panel
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents AutoInsertLink As System.Windows.Forms.LinkLabel
    Friend WithEvents TermScoreLabel As System.Windows.Forms.Label
    Friend WithEvents TermScoreBox As System.Windows.Forms.TextBox
    Friend WithEvents InactiveLink As System.Windows.Forms.LinkLabel
End Class
