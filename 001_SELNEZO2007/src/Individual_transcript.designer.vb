<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Individual_transcript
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
        Me.StudentComboBox = New System.Windows.Forms.ComboBox
        Me.StudentLabel = New System.Windows.Forms.Label
        Me.GenerateButton = New System.Windows.Forms.Button
        Me.ExitButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'StudentComboBox
        '
        Me.StudentComboBox.FormattingEnabled = True
        Me.StudentComboBox.Location = New System.Drawing.Point(135, 31)
        Me.StudentComboBox.MaxDropDownItems = 10
        Me.StudentComboBox.Name = "Cmb_Student"
        Me.StudentComboBox.Size = New System.Drawing.Size(210, 21)
        Me.StudentComboBox.Sorted = True
        Me.StudentComboBox.TabIndex = 0
        '
        'StudentLabel
        '
        Me.StudentLabel.AutoSize = True
        Me.StudentLabel.Location = New System.Drawing.Point(12, 39)
        Me.StudentLabel.Name = "Label1"
        Me.StudentLabel.Size = New System.Drawing.Size(58, 13)
        Me.StudentLabel.TabIndex = 1
        Me.StudentLabel.Text = "Student ID"
        '
        'GenerateButton
        '
        Me.GenerateButton.Location = New System.Drawing.Point(15, 75)
        Me.GenerateButton.Name = "Btn_Generate"
        Me.GenerateButton.Size = New System.Drawing.Size(137, 23)
        Me.GenerateButton.TabIndex = 2
        Me.GenerateButton.Text = "Generate Transcript"
        Me.GenerateButton.UseVisualStyleBackColor = True
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(208, 75)
        Me.ExitButton.Name = "Btn_Exit"
        Me.ExitButton.Size = New System.Drawing.Size(137, 23)
        Me.ExitButton.TabIndex = 2
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'Individual_transcript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 116)
        Me.Controls.Add(Me.ExitButton)
        Me.Controls.Add(Me.GenerateButton)
        Me.Controls.Add(Me.StudentLabel)
        Me.Controls.Add(Me.StudentComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Individual_transcript"
        Me.ShowInTaskbar = False
        Me.Text = "Student Transcript"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StudentComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StudentLabel As System.Windows.Forms.Label
    Friend WithEvents GenerateButton As System.Windows.Forms.Button
    Friend WithEvents ExitButton As System.Windows.Forms.Button
End Class
