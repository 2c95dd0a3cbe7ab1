<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPA_Class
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
        Me.NotationTextBox = New System.Windows.Forms.TextBox()
        Me.UpperLimitTextBox = New System.Windows.Forms.TextBox()
        Me.LowerLimitTextBox = New System.Windows.Forms.TextBox()
        Me.NotationLabel = New System.Windows.Forms.Label()
        Me.UpperLimitLabel = New System.Windows.Forms.Label()
        Me.LowerLimitLabel = New System.Windows.Forms.Label()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'NotationTextBox
        '
        Me.NotationTextBox.Enabled = False
        Me.NotationTextBox.Location = New System.Drawing.Point(78, 31)
        Me.NotationTextBox.Name = "NotationTextBox"
        Me.NotationTextBox.Size = New System.Drawing.Size(159, 20)
        Me.NotationTextBox.TabIndex = 3
        '
        'UpperLimitTextBox
        '
        Me.UpperLimitTextBox.Enabled = False
        Me.UpperLimitTextBox.Location = New System.Drawing.Point(78, 57)
        Me.UpperLimitTextBox.Name = "UpperLimitTextBox"
        Me.UpperLimitTextBox.Size = New System.Drawing.Size(159, 20)
        Me.UpperLimitTextBox.TabIndex = 5
        '
        'LowerLimitTextBox
        '
        Me.LowerLimitTextBox.Enabled = False
        Me.LowerLimitTextBox.Location = New System.Drawing.Point(78, 83)
        Me.LowerLimitTextBox.Name = "LowerLimitTextBox"
        Me.LowerLimitTextBox.Size = New System.Drawing.Size(159, 20)
        Me.LowerLimitTextBox.TabIndex = 7
        '
        'NotationLabel
        '
        Me.NotationLabel.AutoSize = True
        Me.NotationLabel.Location = New System.Drawing.Point(12, 37)
        Me.NotationLabel.Name = "NotationLabel"
        Me.NotationLabel.Size = New System.Drawing.Size(63, 13)
        Me.NotationLabel.TabIndex = 2
        Me.NotationLabel.Text = "GPA Notation"
        '
        'UpperLimitLabel
        '
        Me.UpperLimitLabel.AutoSize = True
        Me.UpperLimitLabel.Location = New System.Drawing.Point(12, 64)
        Me.UpperLimitLabel.Name = "UpperLimitLabel"
        Me.UpperLimitLabel.Size = New System.Drawing.Size(60, 13)
        Me.UpperLimitLabel.TabIndex = 4
        Me.UpperLimitLabel.Text = "Upper Limit"
        '
        'LowerLimitLabel
        '
        Me.LowerLimitLabel.AutoSize = True
        Me.LowerLimitLabel.Location = New System.Drawing.Point(12, 90)
        Me.LowerLimitLabel.Name = "LowerLimitLabel"
        Me.LowerLimitLabel.Size = New System.Drawing.Size(60, 13)
        Me.LowerLimitLabel.TabIndex = 6
        Me.LowerLimitLabel.Text = "Lower Limit"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(243, 27)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 0
        Me.AddButton.Text = "&Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(243, 54)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 1
        Me.DeleteButton.Text = "&Delete"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Location = New System.Drawing.Point(243, 80)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(75, 23)
        Me.EditButton.TabIndex = 8
        Me.EditButton.Text = "&Edit"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(243, 106)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Close"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'GPA_Class
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 156)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.LowerLimitLabel)
        Me.Controls.Add(Me.UpperLimitLabel)
        Me.Controls.Add(Me.NotationLabel)
        Me.Controls.Add(Me.LowerLimitTextBox)
        Me.Controls.Add(Me.UpperLimitTextBox)
        Me.Controls.Add(Me.NotationTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "GPA_Class"
        Me.ShowInTaskbar = False
        Me.Text = "Configure GPA Classification"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotationTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UpperLimitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LowerLimitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotationLabel As System.Windows.Forms.Label
    Friend WithEvents UpperLimitLabel As System.Windows.Forms.Label
    Friend WithEvents LowerLimitLabel As System.Windows.Forms.Label
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
